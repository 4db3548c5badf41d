''' <summary>
''' Runs the application through its generated MyApplication, reads Label5 of the first window once
''' it is shown and closes it, then checks the notes and the image folder.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheWindowWithItsNotesAndMakesTheImageFolder()
        Dim notes As String = Nothing
        Dim readAndClose As EventHandler =
            Sub(sender, e)
                ' Idle may fire before the window is shown, so reading waits until it is visible.
                If Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).Visible Then
                    notes = Application.OpenForms(0).Controls("Label5").Text
                    Application.OpenForms(0).Close()
                End If
            End Sub
        AddHandler Application.Idle, readAndClose
        Try
            Call New Global.Webcalls1.My.MyApplication().Run(New String() {})
        Finally
            RemoveHandler Application.Idle, readAndClose
        End Try

        Assert.Contains("radarimage", notes)
        Assert.True(Directory.Exists(TestSite.ImageFolder))
    End Sub
End Class
