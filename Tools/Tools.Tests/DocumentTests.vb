''' <summary>Open, browse, preview and the eDrawings tab.</summary>
Public Class DocumentTests
    ''' <summary>
    ''' Filters the folder's files through isValideFile, in the order Directory.GetFiles returns
    ''' them, so the tests can compare positions with what the arrows and the counter show.
    ''' </summary>
    Private Shared Function ViewableFiles(ByVal stFolder As String) As String()
        Return Directory.GetFiles(stFolder).Where(AddressOf isValideFile).ToArray()
    End Function

    <Fact>
    Public Sub OpeningAFileFillsTheListsAndShowsItsPlaceInTheFolder()
        Using oDocs As New DocumentFolder
            oDocs.Add("notes.EPRT", <Document/>)
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part)
            ' The expected position is one-based: the part's index in ViewableFiles plus one, so a
            ' part found at index 0 must show as 1/3.
            Dim inPlace As Integer = Array.IndexOf(ViewableFiles(oDocs.Folder), oDocs.Part) + 1
            Assert.Equal(inPlace & "/3", oForm.swflInfos.Text)
            ' The configuration list starts with the msg45 entry, which the paste handler treats
            ' as the document's own properties, before the part's two configuration names; the
            ' bitmap list holds only the names.
            Assert.Equal({Traduction("msg45"), "Default", "Long"}, Items(oForm.swfcbListConfigurations))
            Assert.Equal({"Default", "Long"}, Items(oForm.swfcbListBitMap))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ArrowsWalkTheViewableFilesOfTheFolder()
        Using oDocs As New DocumentFolder
            ' Starting on the first viewable file means previous must be disabled, and two steps
            ' forward must reach the last file.
            Dim astFiles As String() = ViewableFiles(oDocs.Folder)
            Dim oForm As swffMain = OpenMainWindow(astFiles(0))
            Assert.False(oForm.swfpbPrevious.Enabled)
            Raise(oForm.swfpbNext, "Click")
            Raise(oForm.swfpbNext, "Click")
            ' After two clicks the address shows the third file and the counter reads 3/3, its
            ' upper bound, so next turns off.
            Assert.Equal(astFiles(2), oForm.swfcbAddress.Text)
            Assert.Equal("3/3", oForm.swflInfos.Text)
            Assert.False(oForm.swfpbNext.Enabled)
            ' One step back from the end re-enables both arrows, since the middle file has a
            ' neighbour on each side.
            Raise(oForm.swfpbPrevious, "Click")
            Assert.Equal(astFiles(1), oForm.swfcbAddress.Text)
            Assert.True(oForm.swfpbPrevious.Enabled And oForm.swfpbNext.Enabled)
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PreviewShowsTheChosenConfigurationsBitmapAndDrawingsListTheirSheets()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part)
            ' The Default configuration carries a 20 by 10 preview, so the picture box image has
            ' exactly that size.
            Assert.Equal(New Size(20, 10), oForm.swfpbPreview.Image.Size)
            ' Index 1 picks the Long configuration, which has no Preview, so the image is cleared
            ' to Nothing rather than kept.
            oForm.swfcbListBitMap.SelectedIndex = 1
            Assert.Null(oForm.swfpbPreview.Image)
            ' Loading the drawing refills the bitmap list with its sheet names instead of
            ' configuration names.
            AddFileToList(oForm.swfcbAddress, oDocs.Drawing)
            Assert.Equal({"Sheet1", "Sheet2"}, Items(oForm.swfcbListBitMap))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnEDrawingsFileListsTheControlsConfigurationsOnceLoaded()
        Using oDocs As New DocumentFolder
            ' The part's XML is saved again under an .EPRT name, so the copy has the same two
            ' configurations.
            Dim stEPRT As String = oDocs.Add("bracket.EPRT", XElement.Load(oDocs.Part))
            ' Tab 1 is selected before the file opens, and the test then expects the viewer
            ' control to hold that file.
            Dim oForm As swffMain = OpenMainWindow(stEPRT, 1)
            Assert.Equal(stEPRT, oForm.swfEDrawingView.FileName)
            ' For eDrawings extensions this list is filled in the OnFinishedLoadingDocument
            ' handler, after the control has finished loading.
            Assert.Equal({"Default", "Long"}, Items(oForm.swfcbListEDrawing))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EdrawingViewOpensAFileOnceAndSwitchesConfigurationOrSheet()
        Using oDocs As New DocumentFolder
            Dim oView As New AxEModelView.AxEModelViewControl
            Dim inLoads As Integer = 0
            ' Counting finished loads tells a real reopen apart from a switch on a file that is
            ' already loaded.
            AddHandler oView.OnFinishedLoadingDocument, Sub(sender, e) inLoads += 1
            EdrawingView(oView, 0, oDocs.Part)
            ' The same file with index 1 must not reload it; only the configuration changes, so
            ' the count stays at one.
            EdrawingView(oView, 1, oDocs.Part)
            Assert.Equal(1, inLoads)
            Assert.Equal(1, oView.configuration)
            ' A different file forces a second load, and for a drawing the index selects the sheet
            ' instead of the configuration.
            EdrawingView(oView, 1, oDocs.Drawing)
            Assert.Equal(2, inLoads)
            Assert.Equal(1, oView.sheet)
        End Using
    End Sub

    <Fact>
    Public Sub MassButtonShowsTheModelsValuesOrSaysItHasNone()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow()
            Dim astMessages As New List(Of String)
            For Each stPath As String In {oDocs.Part, oDocs.Drawing}
                ' Each path is loaded into the form's viewer before the click, so the mass button
                ' reads the model now shown.
                EdrawingView(oForm.swfEDrawingView, 0, stPath)
                ' The handler is armed before the click because the message box is modal; the
                ' timer answers it while the click is blocked.
                WhenDialogOpens(Sub(oBox)
                                    astMessages.Add(MessageOf(oBox))
                                    Press(oBox, "OK")
                                End Sub)
                Raise(oForm.swfpbEDWMass, "Click")
            Next
            ' The part's Default configuration has a mass of 15.7, and that value must appear in
            ' the message.
            Assert.Contains("15.7 Kg", astMessages(0))
            Assert.Contains("7850", astMessages(0))
            ' The drawing has no mass values, so the message is the msg44 text alone.
            Assert.Equal(Traduction("msg44"), astMessages(1))
            oForm.Close()
        End Using
    End Sub
End Class
