' Stand-in for the radar web site (mirror.bom.gov.au) that Webcalls1 reads, which can't be reached
' here. It serves the files of a folder by their URL path, whatever host a request names, and
' answers 404 for a file that isn't there. The program reaches it as its web proxy:
' http_proxy=http://127.0.0.1:PORT. Start: mono RadarSite.exe FOLDER PORT
Public Module RadarSite

    Public Sub Main(ByVal args() As String)
        Dim folder As String = args(0)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://+:" & args(1) & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim filename As String = Path.Combine(folder, context.Request.Url.AbsolutePath.TrimStart("/"c))
            If File.Exists(filename) Then
                Dim body() As Byte = File.ReadAllBytes(filename)
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub
End Module
