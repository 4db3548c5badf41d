Public Class MonitorTests

    <Fact>
    Public Sub StartShowsTheSiteAndSavesEachNewImageOnce()
        TestSite.WritePage(1)
        Using form As websitemonitor = TestSite.OpenForm()
            form.Button1.PerformClick()
            Assert.Equal("Found site: Test Radar", form.TextBox2.Text)
            Assert.StartsWith("Found image: /radar/IDR233.T.1.gif", form.TextBox4.Text)
            Assert.StartsWith("image received corectly", form.TextBox3.Text)
            Assert.Equal("red", TestSite.SavedColour(0))

            ' The page still names image 1, so a second click must not save it again as
            ' radar1.gif.
            form.Button1.PerformClick()
            Assert.False(File.Exists(TestSite.SavedImage(1)))

            TestSite.WritePage(2)
            form.Button1.PerformClick()
            ' A new image name on the page is saved under the next number, radar1.gif.
            Assert.Equal("blue", TestSite.SavedColour(1))
        End Using
    End Sub

    <Fact>
    Public Sub StartKeepsTakingNewImagesPastTheFirst251()
        Using form As websitemonitor = TestSite.OpenForm(), closer As New Timer With {.Interval = 1000}
            ' Closes the error dialog that an image with no slot would show.
            AddHandler closer.Tick, Sub() If Application.OpenForms.Count > 1 Then Application.OpenForms(1).Close()
            closer.Start()
            ' n runs 0 to 251, so the page alternates between images 1 and 2 and every one of the
            ' 252 clicks finds a new image.
            For n As Integer = 0 To 251
                TestSite.WritePage(1 + n Mod 2)
                form.Button1.PerformClick()
            Next
            ' The last click, n = 251, wrote page 1 + 251 Mod 2 = 2, so radar251.gif holds the
            ' blue image.
            Assert.Equal("blue", TestSite.SavedColour(251))
        End Using
    End Sub

    <Fact>
    Public Sub StartWhereNothingAnswersSaysTheInternetIsNotWorking()
        Using form As websitemonitor = TestSite.OpenForm()
            ' A port that FreePort has just released, so nothing answers there.
            form.TextBox1.Text = "http://127.0.0.1:" & TestSite.FreePort() & "/products/IDR233.shtml"
            ' With no proxy the request goes straight to that port and fails; Finally restores the
            ' shared proxy for later tests.
            WebRequest.DefaultWebProxy = Nothing
            Try
                form.Button1.PerformClick()
            Finally
                WebRequest.DefaultWebProxy = TestSite.Proxy
            End Try
            Assert.StartsWith("internet not working", form.TextBox3.Text)
            Assert.False(File.Exists(TestSite.SavedImage(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Timer2FetchesNewImagesUntilMonitoringStops()
        TestSite.WritePage(1)
        Using form As websitemonitor = TestSite.OpenForm()
            form.Button1.PerformClick()
            form.Timer2.Interval = 100

            TestSite.WritePage(2)
            Assert.True(TestSite.Pump(Function() File.Exists(TestSite.SavedImage(1)), 5000))
            Assert.Equal("blue", TestSite.SavedColour(1))

            ' After Button6, a new image on the page must not reach radar2.gif within a second.
            form.Button6.PerformClick()
            TestSite.WritePage(1)
            Assert.False(TestSite.Pump(Function() File.Exists(TestSite.SavedImage(2)), 1000))
        End Using
    End Sub

    <Fact>
    Public Sub DisplayLoopsOverTheImagesAtTheChosenSpeedUntilPaused()
        Using form As websitemonitor = OpenFormWithTwoImages()
            form.RadioButton1.PerformClick()
            form.Button2.PerformClick()
            ' Each step must come within a second, and the return to "1" shows the display wraps
            ' after the last image.
            Assert.True(TestSite.Pump(Function() form.Label3.Text = "1", 1000))
            Assert.Equal("red", TestSite.ColourOf(form.displayimage.Image))
            Assert.True(TestSite.Pump(Function() form.Label3.Text = "2", 1000))
            Assert.Equal("blue", TestSite.ColourOf(form.displayimage.Image))
            Assert.True(TestSite.Pump(Function() form.Label3.Text = "1", 1000))

            ' After Button3, the label must stay "1" for the whole second.
            form.Button3.PerformClick()
            Assert.False(TestSite.Pump(Function() form.Label3.Text <> "1", 1000))
        End Using
    End Sub

    <Fact>
    Public Sub BackwardAndForwardStepOneImageAndStopAtTheEnds()
        Using form As websitemonitor = OpenFormWithTwoImages()
            form.Button4.PerformClick()
            Assert.Equal("1", form.Label3.Text)
            Assert.Equal("red", TestSite.ColourOf(form.displayimage.Image))
            form.Button5.PerformClick()
            Assert.Equal("2", form.Label3.Text)
            Assert.Equal("blue", TestSite.ColourOf(form.displayimage.Image))
            form.Button5.PerformClick()
            Assert.Equal("2", form.Label3.Text)
            form.Button4.PerformClick()
            Assert.Equal("1", form.Label3.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Two Start clicks with different pages leave red radar0.gif and blue radar1.gif, the images
    ''' the display tests step through.
    ''' </summary>
    Private Function OpenFormWithTwoImages() As websitemonitor
        OpenFormWithTwoImages = TestSite.OpenForm()
        TestSite.WritePage(1)
        OpenFormWithTwoImages.Button1.PerformClick()
        TestSite.WritePage(2)
        OpenFormWithTwoImages.Button1.PerformClick()
    End Function
End Class
