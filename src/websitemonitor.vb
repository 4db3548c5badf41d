' Watches a web page for a new radar image, keeps each new one in memory and on disk, and plays
' the collected images back as an animation. Button1 starts monitoring and fetches at once, Timer2
' fetches again on each tick, and Button6 stops it through the shared startmonitor flag. Each
' fetch reads the page, pulls out its title and image path, and downloads the image only when that
' address has changed. Timer1 and the step buttons read the same radarpic array and picnum count,
' with picnumd as the shown position.
Imports System.Text.RegularExpressions
Imports System.Net
Imports System.IO
Public Class websitemonitor
    ''' <summary>
    ''' Monitoring runs only while this is 1; timer ticks before Button1 or after Button6 do
    ''' nothing.
    ''' </summary>
    Dim startmonitor As Integer
    ''' <summary>
    ''' Slots 0 to 250 at first; webcallnow adds a slot when a new image needs one.
    ''' </summary>
    Dim radarpic(250) As Image
    ''' <summary>
    ''' picshow turns the animation on or off, picnum counts stored images, and picnumd is the index
    ''' shown now.
    ''' </summary>
    Dim picshow, picnum, picnumd As Integer
    ''' <summary>
    ''' imageadd is the latest image address found on the page and imaget is the last address
    ''' downloaded.
    ''' </summary>
    Dim imageadd, imaget As String
    Dim req As WebRequest
    Dim rsp As WebResponse
    Dim ms As MemoryStream
    Dim filepath As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        startmonitor = 1
        webcallnow()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        webcallnow()
    End Sub

    ''' <summary>
    ''' Any failure to read the page is shown in TextBox3 and ends this call before any parsing.
    ''' </summary>
    Private Sub webcallnow()
        If startmonitor = 1 Then
            Dim sourceString As String
            Dim weburl As String
            weburl = TextBox1.Text
            'create web object and connect it to web site
            'receive the source code of the web page
            Try
                Dim HRQUEST As HttpWebRequest = DirectCast(HttpWebRequest.Create(weburl), HttpWebRequest)
                Using HRESP As WebResponse = HRQUEST.GetResponse()
                    Dim reader As New StreamReader(HRESP.GetResponseStream())

                    'Read the HTML source to string
                    sourceString = reader.ReadToEnd()

                    'Close everything
                    reader.Close()
                End Using

            Catch ex As Exception
                TextBox3.Text = "internet not working  " & ex.ToString
                Exit Sub
            End Try

            ' define and find the title of the web site
            Dim pattern1, pattern2 As String
            Dim r1, r2 As Regex
            Dim findtitle, findimage As Match
            ' Lazy match with Singleline, so the first title is taken even when it spans lines.
            pattern1 = "<title>(?<match>.*?)</title>"
            r1 = New Regex(pattern1, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            findtitle = r1.Match(sourceString)

            If findtitle.Success Then
                TextBox2.Text = "Found site: " & findtitle.Groups("match").Value
            End If

            ' Captures everything from after the image path prefix up to the first "border=0", so
            ' the capture can run past the end of the file name.
            pattern2 = "/radar/IDR(?<match>.*?)border=0"
            r2 = New Regex(pattern2, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            findimage = r2.Match(sourceString)
            If findimage.Success Then
                ' picnum here is the count before this image is stored.
                TextBox4.Text = "Found image: /radar/IDR" & findimage.Groups("match").Value & _
                "        Total images found=" & picnum
                imageadd = findimage.Groups("match").Value
                'format the address to get the latest image
                imageadd = "http://mirror.bom.gov.au/radar/IDR" & imageadd
            End If
            ' If no image match is found, imageadd keeps its previous value and no new download
            ' happens.
            If picnum = 0 Or imaget <> imageadd Then
                imaget = imageadd
                ' Grows the array by one slot once the first 251 slots are full, e.g. picnum 251
                ' with UBound 250 gives slots 0 to 251.
                If picnum > UBound(radarpic) Then ReDim Preserve radarpic(picnum)
                imagereceive(imageadd, picnum)
                ' picnum is the next free slot in radarpic and the count of images taken so far, so
                ' it moves on only when the image arrived.
                If Not radarpic(picnum) Is Nothing Then picnum = picnum + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' The picnum parameter hides the field of the same name, so this method never changes the
    ''' count.
    ''' </summary>
    Private Sub imagereceive(ByVal imageadd, ByVal picnum)
        Dim fileName As String

        ' Every error goes to a message box. If the download or image decode fails, the slot stays
        ' as it was, so webcallnow does not count it.
        Try
            req = WebRequest.Create(imageadd)
            req.Method = "GET"
            Try
                rsp = req.GetResponse()
                ms = New MemoryStream()
                CopyData(rsp.GetResponseStream(), ms)
                'convert the received stream into image, on a stream of its own that stays open
                'for as long as the image, since ms is closed below
                radarpic(picnum) = Image.FromStream(New MemoryStream(ms.ToArray()))

                displayimage.Image = radarpic(picnum)
                ' Files are named by slot, e.g. slot 3 is saved as radar3.gif in the folder that
                ' Form1_Load creates.
                fileName = "radar" & picnum & ".gif"
                filepath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "radarimage")
                filepath = System.IO.Path.Combine(filepath, fileName)
                displayimage.Image.Save(filepath, System.Drawing.Imaging.ImageFormat.Gif)

                TextBox3.Text = "image received corectly. The image received is displayed below"
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If Not ms Is Nothing Then ms.Close()
                If Not rsp Is Nothing Then rsp.GetResponseStream.Close()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub CopyData(ByVal FromStream As System.IO.Stream, _
                         ByVal ToStream As System.IO.Stream)
        ' Reads at most 4096 bytes at a time and writes only the bytes actually read; Read
        ' returning 0 marks the end of the stream.
        Dim buffer(4096) As Byte
        Dim bytesRead As Integer
        bytesRead = FromStream.Read(buffer, 0, 4096)
        Do Until bytesRead = 0
            ToStream.Write(buffer, 0, bytesRead)
            bytesRead = FromStream.Read(buffer, 0, 4096)
        Loop
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        picshow = 1
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Steps through slots 0 to picnum-1 and wraps back to 0. For example, with picnum 3 the
        ' ticks show slots 0, 1, 2, 0 and so on.
        If picshow = 1 And picnum > 0 Then
            displayimage.Image = radarpic(picnumd)
            ' The label shows a 1-based position.
            Label3.Text = picnumd + 1
            picnumd = picnumd + 1
            If picnumd = picnum Then picnumd = 0
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        picshow = 0
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Steps back one image but stops at the first slot.
        If picnumd > 0 Then picnumd = picnumd - 1
        displayimage.Image = radarpic(picnumd)
        Label3.Text = picnumd + 1
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Steps forward one image but stops at the last stored slot.
        If picnumd < picnum - 1 Then picnumd = picnumd + 1
        displayimage.Image = radarpic(picnumd)
        Label3.Text = picnumd + 1
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        startmonitor = 0
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates the save folder used by imagereceive before any image arrives.
        filepath = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "radarimage")
        My.Computer.FileSystem.CreateDirectory(filepath)

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Sets the animation speed in milliseconds per frame; the other two options use 500 and
        ' 1500.
        Timer1.Interval = 250
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Timer1.Interval = 500
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Timer1.Interval = 1500
    End Sub
End Class
