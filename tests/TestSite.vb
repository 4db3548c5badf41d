<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the stand-in radar site once, serving a temporary folder that holds a red image IDR233.T.1.gif
''' and a blue one IDR233.T.2.gif, and points the web proxy at it.
''' </summary>
Friend Module TestSite
    Friend ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Friend ReadOnly Proxy As New WebProxy("http://127.0.0.1:" & FreePort())
    Friend ReadOnly ImageFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "radarimage")

    Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "products"))
        Directory.CreateDirectory(Path.Combine(Folder, "radar"))
        WriteGif("IDR233.T.1.gif", Color.Red)
        WriteGif("IDR233.T.2.gif", Color.Blue)
        Dim server As New Threading.Thread(Sub() Global.RadarSite.RadarSite.Main(New String() {Folder, Proxy.Address.Port.ToString()}))
        server.IsBackground = True
        server.Start()
        WebRequest.DefaultWebProxy = Proxy
        For attempt As Integer = 1 To 100
            Try
                Using New Sockets.TcpClient("127.0.0.1", Proxy.Address.Port)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(50)
            End Try
        Next
    End Sub

    Friend Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Sub WriteGif(ByVal name As String, ByVal colour As Color)
        Using picture As New Bitmap(16, 16), canvas As Graphics = Graphics.FromImage(picture)
            canvas.Clear(colour)
            picture.Save(Path.Combine(Folder, "radar", name), Imaging.ImageFormat.Gif)
        End Using
    End Sub

    ''' <summary>Makes the radar page name image IDR233.T.{n}.gif, as the real page does.</summary>
    Friend Sub WritePage(ByVal n As Integer)
        File.WriteAllText(Path.Combine(Folder, "products", "IDR233.shtml"),
            "<html><head><title>Test Radar</title></head><body>" & vbLf &
            "<img src=/radar/IDR233.T." & n & ".gif border=0></body></html>")
    End Sub

    ''' <summary>Shows a new websitemonitor window, with the image folder emptied.</summary>
    Friend Function OpenForm() As websitemonitor
        OpenForm = New websitemonitor()
        OpenForm.Show()
        For Each saved As String In Directory.GetFiles(ImageFolder)
            File.Delete(saved)
        Next
    End Function

    Friend Function SavedImage(ByVal n As Integer) As String
        Return Path.Combine(ImageFolder, "radar" & n & ".gif")
    End Function

    ''' <summary>"red" or "blue": saving as GIF shifts the exact colour a little.</summary>
    Friend Function ColourOf(ByVal picture As Image) As String
        Dim pixel As Color = CType(picture, Bitmap).GetPixel(0, 0)
        Return If(pixel.R > pixel.B, "red", "blue")
    End Function

    Friend Function SavedColour(ByVal n As Integer) As String
        Using saved As New Bitmap(SavedImage(n))
            Return ColourOf(saved)
        End Using
    End Function

    ''' <summary>Runs the window's messages, its timers among them, until done or the time is up.</summary>
    Friend Function Pump(ByVal done As Func(Of Boolean), ByVal milliseconds As Integer) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse watch.ElapsedMilliseconds > milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function
End Module
