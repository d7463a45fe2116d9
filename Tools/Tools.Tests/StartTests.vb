Imports System.Xml

''' <summary>Start, translation, window state, close.</summary>
Public Class StartTests
    <Fact>
    Public Sub TraductionReadsTheTextsEvenBeforeAnyFormAndByLanguage()
        ' A fresh XmlDocument has no root, which makes Traduction load the texts itself, as it
        ' must before any form has run.
        xmlNLSDoc = New XmlDocument
        stLangue = "FR"
        Assert.Equal("Pièce", Traduction("msg32"))
        stLangue = "EN"
        Assert.Equal("Part", Traduction("msg32"))
        ' A key absent from the texts yields Nothing, not an empty string.
        Assert.Null(Traduction("no such key"))
    End Sub

    <Fact>
    Public Sub MainWindowOpensTranslatedWithTheRecentFilesAndTheTab()
        Using oDocs As New DocumentFolder
            For Each stLanguage As String In {"FR", "EN"}
                ' The settings are written under the program's product name, so the window reads
                ' them as its recent list and tab when it starts.
                SaveSetting(stAppName, "Variables", "Number", "2")
                SaveSetting(stAppName, "Variables", "File1", oDocs.Part)
                ' The second recent file does not exist, and only the existing part is expected in
                ' the address list.
                SaveSetting(stAppName, "Variables", "File2", Path.Combine(oDocs.Folder, "gone.SLDPRT"))
                SaveSetting(stAppName, "Variables", "Tab", "3")
                ' Any saved window bounds are removed so the form opens at its default size before
                ' the logo positions are checked.
                If GetSetting(stAppName, "swffMain", "Width") <> "" Then DeleteSetting(stAppName, "swffMain")
                stLangue = stLanguage
                Dim oForm As swffMain = OpenMainWindow()
                Dim blFrench As Boolean = stLanguage = "FR"
                Assert.Equal(If(blFrench, "Références", "References"), oForm.tpWhereUsed.Text)
                Assert.Equal(If(blFrench, "Valeur évaluée", "Evaluated value"), oForm.chEvaluateValue.Text)
                Assert.Equal(If(blFrench, "Couper", "Cut"), oForm.miPropertiesCut.Text)
                Assert.Equal(If(blFrench, "Stop l'animation", "Stop the animation"), oForm.swfToolTip.GetToolTip(oForm.swfpbEDWStop))
                Assert.Equal("...", oForm.swfbPathReferences.Text)
                Assert.StartsWith("v ", oForm.swflVersion.Text)
                Assert.Equal({oDocs.Part}, Items(oForm.swfcbAddress))
                Assert.Equal(3, oForm.swftcTabs.SelectedIndex)
                ' Every logo's right edge must fall within the form's width, once in each
                ' language.
                Assert.All({oForm.swfpbLogoMyCADservices, oForm.swfpbLogoSend, oForm.swfpbLogoMyCADlibrairies, oForm.swfpbLogoRalreTiaPlace,
                            oForm.swfpbLogoMyCADstore, oForm.swfpbLogoTalsaro, oForm.swfpbLogoSolidWorks}, Sub(oLogo) Assert.InRange(oLogo.Right, 0, oForm.Width))
                oForm.Close()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ClosingClosesTheDocumentAndKeepsPlaceRecentFilesAndTab()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 1)
            Dim oView As AxEModelView.AxEModelViewControl = oForm.swfEDrawingView
            Assert.Equal(oDocs.Part, oView.FileName)
            ' The test expects these bounds to be kept on close and to come back in the next
            ' window.
            oForm.SetBounds(40, 30, 700, 620)
            oForm.Close()
            ' Closing the form must also close the file in the viewer, leaving an empty file name.
            Assert.Equal("", oView.FileName)

            Dim oNext As swffMain = OpenMainWindow()
            Assert.Equal(New Rectangle(40, 30, 700, 620), oNext.Bounds)
            Assert.Equal({oDocs.Part}, Items(oNext.swfcbAddress))
            Assert.Equal(1, oNext.swftcTabs.SelectedIndex)
            oNext.Close()
        End Using
    End Sub
End Class
