''' <summary>The references and document info tabs.</summary>
Public Class ReferencesTests
    <Fact>
    Public Sub ExternalReferencesShowTheirStateAndOpenOnDoubleClick()
        Using oDocs As New DocumentFolder
            ' Tab 3 lists the references of the assembly, which refers to the bracket and to a
            ' bolt file that was never created in the folder.
            Dim oForm As swffMain = OpenMainWindow(oDocs.Assembly, 3)
            Dim stPart As String = Traduction("msg32")
            ' Each row is type, full path and state, and the found part and the absent bolt get
            ' different state texts.
            Assert.Equal({stPart & "|" & oDocs.Part & "|" & Traduction("msg36"),
                          stPart & "|" & Path.Combine(oDocs.Folder, "bolt.SLDPRT") & "|" & Traduction("msg38")}, Rows(oForm.swflvReferences))
            Assert.Equal(oDocs.Folder, oForm.swftbPathReferences.Text)
            oForm.swflvReferences.Items(0).Selected = True
            ' A double-click opens the selected reference only if its path exists, as the
            ' bracket's does here.
            Raise(oForm.swflvReferences, "DoubleClick")
            Assert.Equal(oDocs.Part, oForm.swfcbAddress.Text)
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseListsTheDocumentsOfTheFolderAndItsSubfoldersThatUseTheFile()
        Using oDocs As New DocumentFolder
            ' A drawing in a subfolder refers to the part through a relative path, so the search
            ' must go into subfolders and resolve such paths.
            Dim stHolder As String = oDocs.Add(Path.Combine("sub", "holder.SLDDRW"), <Document><Reference Path="../bracket.SLDPRT"/></Document>)
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 3)
            oForm.swfbShearch.PerformClick()
            ' The rows are sorted so the check does not depend on the order in which the search
            ' finds the assembly and the drawing.
            Assert.Equal({Traduction("msg33") & "|" & oDocs.Assembly & "|" & Traduction("msg35"),
                          Traduction("msg34") & "|" & stHolder & "|" & Traduction("msg35")}, Rows(oForm.swflvWhereUsed).OrderBy(Function(s) s).ToArray())
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AnalyseRefusesTypesItCantSearchAndDrawings()
        Using oDocs As New DocumentFolder
            Dim oList As New ListView
            Dim astMessages As New List(Of String)
            ' A DXF is a type that can't be searched and a drawing is refused, so each call opens
            ' one message box, answered with OK.
            For Each stPath As String In {oDocs.Add("plan.DXF", <Document/>), oDocs.Drawing}
                WhenDialogOpens(Sub(oBox)
                                    astMessages.Add(MessageOf(oBox))
                                    Press(oBox, "OK")
                                End Sub)
                DefineWhereUsed(oList, stPath, oDocs.Folder)
            Next
            Assert.Equal({Traduction("msg30"), Traduction("msg31")}, astMessages)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentInfoShowsTheFileTheModelAndTheSummary()
        Using oDocs As New DocumentFolder
            Dim oList As New ListView
            ' The part's values come from its Default configuration and are shown in display
            ' units, so a volume of 0.002 becomes 2 dm3 and an area of 0.15 becomes 15 dm2.
            DefineInfoSW(oList, oDocs.Part)
            Assert.Equal({"Version|SolidWorks 2006", Traduction("msg20") & "|1", Traduction("msg21") & "| 2 dm3", Traduction("msg22") & "| 15 dm2",
                          Traduction("msg23") & "| 15.7 kg", Traduction("msg18") & "|False", Traduction("msg19") & "|False", Traduction("msg29") & "|1"}, Rows(oList))
            ' A version number without a release name is shown as the number itself, here 9999.
            DefineInfoSW(oList, oDocs.Assembly)
            Assert.Equal({"Version|9999", Traduction("msg24") & "| 4 dm3", Traduction("msg25") & "| 30 dm2",
                          Traduction("msg26") & "| 31.4 kg", Traduction("msg18") & "|True", Traduction("msg29") & "|0"}, Rows(oList))
            DefineInfoSW(oList, oDocs.Drawing)
            ' The drawing has no Version attribute, so it shows 0, and it counts its two sheets.
            Assert.Equal({"Version|0", Traduction("msg27") & "|2", Traduction("msg28") & "|True", Traduction("msg29") & "|0"}, Rows(oList))

            ' Tab 4 shows the document info, and its third row holds the file name.
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 4)
            Assert.Equal(Traduction("msg15") & "|bracket.SLDPRT", Rows(oForm.swflvInfoSW)(2))
            ' Selecting the third tree node shows the summary; empty values and rows naming the
            ' temporary folder are filtered out before the comparison.
            oForm.swftvInfosSW.SelectedNode = oForm.swftvInfosSW.Nodes(2)
            Assert.Equal({Traduction("msg04") & "|Ann", Traduction("msg12") & "|Bracket"}, Rows(oForm.swflvInfoSW).Where(Function(s) Not s.EndsWith("|")).Where(Function(s) Not s.Contains(oDocs.Folder)).ToArray())
            oForm.Close()
        End Using
    End Sub
End Class
