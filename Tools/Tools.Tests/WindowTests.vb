''' <summary>The links and the window's own title bar.</summary>
Public Class WindowTests
    <Fact>
    Public Sub LogosStartTheBrowserWithTheirAddressByLanguageAndSwapImagesOnHover()
        ' A temporary folder holding a shell script named IEXPLORE is put first on the PATH, so
        ' the logo click runs the script, which writes the address it was given to a file.
        Dim stBin As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(stBin)
        Dim stAddress As String = Path.Combine(stBin, "address")
        File.WriteAllText(Path.Combine(stBin, "IEXPLORE"), "#!/bin/sh" & vbLf & "echo ""$*"" > """ & stAddress & """" & vbLf)
        CommandeExecute("chmod", "+x " & Path.Combine(stBin, "IEXPLORE"), True)
        Dim stPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", stBin & ":" & stPath)
        Try
            Dim oForm As swffMain = OpenMainWindow()
            For Each stLanguage As String In {"FR", "EN"}
                stLangue = stLanguage
                File.Delete(stAddress)
                Raise(oForm.swfpbLogoRalreTiaPlace, "Click")
                ' The browser command is started without waiting, so the test polls for up to ten
                ' seconds until the script's output appears.
                Dim dtEnd As Date = Now.AddSeconds(10)
                While (Not File.Exists(stAddress) OrElse File.ReadAllText(stAddress) = "") AndAlso Now < dtEnd
                    Threading.Thread.Sleep(50)
                End While
                Assert.Equal(If(stLanguage = "FR", "http://fr.exchange-one.example", "http://www.exchange-one.example"), File.ReadAllText(stAddress).Trim())
            Next
            ' Hover loads a bitmap and leaving loads a GIF, so the image format tells which
            ' picture is shown.
            Raise(oForm.swfpbLogoRalreTiaPlace, "MouseHover")
            Assert.Equal(Imaging.ImageFormat.Bmp, oForm.swfpbLogoRalreTiaPlace.Image.RawFormat)
            Raise(oForm.swfpbLogoRalreTiaPlace, "MouseLeave")
            Assert.Equal(Imaging.ImageFormat.Gif, oForm.swfpbLogoRalreTiaPlace.Image.RawFormat)
            oForm.Close()
        Finally
            ' The PATH is restored and the folder removed even when an assertion fails.
            Environment.SetEnvironmentVariable("PATH", stPath)
            Directory.Delete(stBin, True)
        End Try
    End Sub

    <Fact>
    Public Sub ResizeSpreadsTheLogosAndTheBarsFirstZonePins()
        Dim oForm As swffMain = OpenMainWindow()
        oForm.WindowState = FormWindowState.Normal
        ' A width 250 px over the minimum gives a step of 50, so Send lands at 8 + 50 = 58 and the
        ' store logo at 420 + 4 times 50 = 620.
        oForm.Width = oForm.MinimumSize.Width + 250
        Assert.Equal(58, oForm.swfpbLogoSend.Left)
        Assert.Equal(620, oForm.swfpbLogoMyCADstore.Left)
        Dim blTopMost As Boolean = oForm.TopMost
        ' The cursor is placed 20 px into the right bar, measured from the form's left edge, which
        ' the click handler reads as the pin zone (5 to 35) and so toggles TopMost.
        Cursor.Position = New Point(oForm.Left + oForm.swfpbBarRight.Left + 20, oForm.Top + oForm.swfpbBarRight.Top + 10)
        Raise(oForm.swfpbBarRight, "Click")
        Assert.NotEqual(blTopMost, oForm.TopMost)
        oForm.Close()
    End Sub
End Class
