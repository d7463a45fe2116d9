' Fills Windows Forms controls for a SolidWorks file browser with data read through the SolidWorks
' Document Manager API: configuration and sheet lists, custom properties, summary, file and model
' information, where-used and external-reference lists, thumbnails and eDrawings views. Most
' functions follow one pattern: open the document with GetDocument, clear the target control, add
' rows, then call CloseDoc, leaving early when the document cannot be opened. The translated
' "msg45" entry is put first in the configuration list and is later recognised by
' GetListProperties and Preview, so the list and its readers must use the same text. main checks
' the shared swDataManager before the main form starts, and the where-used, reference and preview
' routines call it directly.
Imports SwDocumentMgr
Imports System.IO

Module mdlProgramme
    ''' <summary>
    ''' Evaluated once when the module is first used, so it points to a Pictures folder under the
    ''' directory the executable was started from.
    ''' </summary>
    Public stFolderPictures As String = Path.Combine(Application.StartupPath, "Pictures")
    '#################################################################################
    '#################################################################################
    Public inPosX, inPosY, inPosSizeX, inPosSizeY As Integer
    ''' <summary>
    ''' Windows Forms and the ActiveX eDrawings control need a single-threaded apartment, so the
    ''' entry point must keep this attribute.
    ''' </summary>
    <STAThread()> _
    Public Sub main()
        Try
            ' Without the Document Manager object no other routine here can open a file, so the
            ' program shows the message and ends before any form is created.
            If swDataManager Is Nothing Then
                MsgBox(Traduction("msg46"), MsgBoxStyle.Critical)
                End
            End If
            Dim frmMain As New swffMain
            ' Blocks until the main form closes; any exception that reaches this level is shown
            ' with its full text instead of ending the process silently.
            Application.Run(frmMain)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
    '#################################################################################
    '#################################################################################
    ''configuration ------------------------------------------------------------------------------
    Public Function DefineConfigurationsList(ByVal oListConfigurations As ComboBox, ByVal stPath As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = Nothing
        Dim arrnames As String()
        ' The document is opened only to read configuration names and is closed again at the end
        ' of the function.
        oSwDoc = GetDocument(stPath, True)
        If oSwDoc Is Nothing Then Return False
        ' Parts and assemblies have configurations; drawings have none here, so their list holds
        ' only the leading entry.
        Select Case GetDocumentTypeByName(stPath)
            Case SwDmDocumentType.swDmDocumentAssembly, SwDmDocumentType.swDmDocumentPart
                Dim oConf As SwDMConfigurationMgr = oSwDoc.ConfigurationManager
                If Not oConf Is Nothing Then
                    If oConf.GetConfigurationCount > 0 Then
                        arrnames = oConf.GetConfigurationNames
                    Else : arrnames = Nothing
                    End If
                Else
                    arrnames = Nothing
                End If
            Case SwDmDocumentType.swDmDocumentDrawing
                arrnames = Nothing
        End Select

        Dim st As String
        ' The translated "msg45" entry always goes at index 0, ahead of the real names, and is
        ' selected by default; GetListProperties and Preview compare against the same text to
        ' recognise it.
        oListConfigurations.Items.Clear()
        oListConfigurations.Items.Add(Traduction("msg45"))
        If Not arrnames Is Nothing Then
            For Each st In arrnames
                oListConfigurations.Items.Add(st)
            Next
        End If
        oListConfigurations.SelectedIndex = 0
        ' The document is released even when no names were found, since the combo box keeps only
        ' strings.
        oSwDoc.CloseDoc()
    End Function
    '#################################################################################
    '#################################################################################
    ''Propriétés   ------------------------------------------------------------------------------
    Public Function GetListProperties(ByVal olvProperties As System.Windows.Forms.ListView, _
                                      ByVal stPath As String, ByVal stConfiguration As String) As Boolean

        Dim oConf As SwDMConfigurationMgr
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim olvi As ListViewItem
        Dim oConfig As SwDMConfiguration5 = Nothing
        Dim astNames As Object = Nothing
        Dim astValues As Object = Nothing
        Dim avarTypes As Object = Nothing
        Dim avarResolved As Object = Nothing
        Dim i As Integer = 0
        ' The list is cleared before the open check, so a file that cannot be opened leaves the
        ' view empty rather than showing the previous file's properties.
        olvProperties.Items.Clear()
        If oSwDoc Is Nothing Then Return False
        oConf = oSwDoc.ConfigurationManager
        ' The "msg45" entry placed first by DefineConfigurationsList selects the properties stored
        ' on the document itself instead of those of one configuration.
        If stConfiguration = Traduction("msg45") Then
            ' The four arrays are filled through ByRef Object parameters, which is why they are
            ' declared As Object and indexed late-bound below.
            oSwDoc.GetAllCustomPropertyNamesAndValues(astNames, avarTypes, astValues, avarResolved)
        Else
            ' An empty configuration name reads nothing, so astNames stays Nothing and the list
            ' remains empty.
            If Not oConf Is Nothing And stConfiguration <> "" Then
                oConfig = oConf.GetConfigurationByName(stConfiguration)
                oConfig.GetAllCustomPropertyNamesAndValues(astNames, avarTypes, astValues, avarResolved)
            End If
        End If
        If Not astNames Is Nothing Then
            ' avarTypes and avarResolved are read with the same index i, so all arrays must follow
            ' the order of astNames.
            For Each st As String In astNames
                olvi = olvProperties.Items.Add(st)
                ' The type column is converted to readable text; for example a number-typed
                ' property shows "Nombre".
                olvi.SubItems.Add(GetCustomTypeToString(avarTypes(i)))
                ' oConfig is only set when a named configuration was chosen, so this choice
                ' mirrors the branch above and reads the value from the same source as the names.
                If oConfig Is Nothing Then
                    olvi.SubItems.Add(oSwDoc.GetCustomProperty(st, avarTypes(i)))
                Else : olvi.SubItems.Add(oConfig.GetCustomProperty(st, avarTypes(i)))
                End If
                ' The last column holds the resolved value, which can differ from the raw text in
                ' the column before it when the property refers to other values.
                olvi.SubItems.Add(avarResolved(i))
                i += 1
            Next st
        End If
        oSwDoc.CloseDoc()
    End Function
    ''' <summary>
    ''' Maps a custom property type to the label shown in the property list; swDmCustomInfoUnknown
    ''' and any value not listed both give "inconnu".
    ''' </summary>
    Public Function GetCustomTypeToString(ByVal inType As SwDmCustomInfoType) As String
        Select Case inType
            Case SwDmCustomInfoType.swDmCustomInfoDate : Return "Date"
            Case SwDmCustomInfoType.swDmCustomInfoNumber : Return "Nombre"
            Case SwDmCustomInfoType.swDmCustomInfoText : Return "Text"
            Case SwDmCustomInfoType.swDmCustomInfoYesOrNo : Return "Oui/Non"
            Case SwDmCustomInfoType.swDmCustomInfoUnknown : Return "inconnu"
            Case Else : Return "inconnu"
        End Select
    End Function
    ''Information        ------------------------------------------------------------------------------
    Public Sub DefineInfoDoc(ByVal oTreeView As TreeView)
        ' Rebuilds the tree with three fixed top-level nodes whose text comes from the translation
        ' table.
        oTreeView.Nodes.Clear()
        oTreeView.Nodes.Add(Traduction("msg01"))
        oTreeView.Nodes.Add(Traduction("msg02"))
        oTreeView.Nodes.Add(Traduction("msg03"))
    End Sub
    ''' <summary>
    ''' Adds nine label and value rows in a fixed order, reading each value from the document's
    ''' summary information.
    ''' </summary>
    Public Function DefineSummary(ByVal oListView As System.Windows.Forms.ListView, ByVal stPath As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        If oSwDoc Is Nothing Then Return False
        oListView.Items.Clear()
        oListView.Items.Add(Traduction("msg04")).SubItems.Add(oSwDoc.Author)
        oListView.Items.Add(Traduction("msg05")).SubItems.Add(oSwDoc.Comments)
        oListView.Items.Add(Traduction("msg06")).SubItems.Add(oSwDoc.CreationDate)
        oListView.Items.Add(Traduction("msg07")).SubItems.Add(oSwDoc.FullName)
        oListView.Items.Add(Traduction("msg08")).SubItems.Add(oSwDoc.Keywords)
        oListView.Items.Add(Traduction("msg09")).SubItems.Add(oSwDoc.LastSavedBy)
        oListView.Items.Add(Traduction("msg10")).SubItems.Add(oSwDoc.LastSavedDate)
        oListView.Items.Add(Traduction("msg11")).SubItems.Add(oSwDoc.Subject)
        oListView.Items.Add(Traduction("msg12")).SubItems.Add(oSwDoc.Title)
        oSwDoc.CloseDoc()
    End Function
    Public Function DefineInfoFile(ByVal oListView As System.Windows.Forms.ListView, ByVal stPath As String) As Boolean
        ' The file must exist on disk because the size, folder, name, extension and attributes
        ' come from FileInfo rather than from the Document Manager.
        If Not File.Exists(stPath) Then Return False
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim oFile As FileInfo = New FileInfo(stPath)
        oListView.Items.Clear()
        ' The document is opened only to check that it is a readable SolidWorks file; if it is
        ' not, the list stays empty.
        If oSwDoc Is Nothing Then Exit Function
        ' The byte length is divided by 1024 before formatting, so a 5120 byte file shows as 5 in
        ' the size row.
        oListView.Items.Add(Traduction("msg13")).SubItems.Add(Format(oFile.Length / 1024, "# ##0 Ko"))
        oListView.Items.Add(Traduction("msg14")).SubItems.Add(oFile.DirectoryName)
        oListView.Items.Add(Traduction("msg15")).SubItems.Add(oFile.Name)
        oListView.Items.Add(Traduction("msg16")).SubItems.Add(oFile.Extension)
        oListView.Items.Add(Traduction("msg17")).SubItems.Add(oFile.Attributes.ToString)
        oSwDoc.CloseDoc()
    End Function
    Public Function DefineInfoSW(ByVal oListView As System.Windows.Forms.ListView, ByVal stPath As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        oListView.Items.Clear()
        If oSwDoc Is Nothing Then Exit Function
        Dim oConf As SwDMConfigurationMgr = oSwDoc.ConfigurationManager
        ' The version row is added for every document type that opens, before the type-specific
        ' rows.
        oListView.Items.Add("Version").SubItems.Add(GetVersionName(oSwDoc.GetVersion))
        Select Case GetDocumentTypeByName(stPath)
            Case SwDmDocumentType.swDmDocumentPart
                If Not oConf Is Nothing Then
                    If oConf.GetConfigurationCount > 0 Then
                        ' Mass data is read from the active configuration only, whichever
                        ' configuration is selected elsewhere in the interface.
                        Dim stConfName As String = oConf.GetActiveConfigurationName
                        Dim oConfig As SwDMConfiguration5 = oConf.GetConfigurationByName(stConfName)
                        Dim error1 As SwDmMassPropError
                        ' error1 is filled by the call; the mass rows below are added only when it
                        ' reports no error, while the body count row for parts is added either
                        ' way.
                        Dim arrMassProperties As Array = oConfig.GetMassProperties(error1)
                        oListView.Items.Add(Traduction("msg20")).SubItems.Add(oConfig.GetBodiesCount.ToString)
                        If error1 = SwDmMassPropError.swDmMassPropErrorNone Then
                            ' The raw value is multiplied by 1000 before formatting with the dm3
                            ' suffix, so 0.0025 becomes 2.5.
                            oListView.Items.Add(Traduction("msg21")).SubItems.Add( _
                            Format((arrMassProperties(3)) * 1000.0, "# ##0.## dm3"))
                            ' Here the factor is 100 and the suffix dm2, so 0.015 becomes 1.5.
                            oListView.Items.Add(Traduction("msg22")).SubItems.Add( _
                            Format((arrMassProperties(4)) * 100.0, "# ##0.## dm2"))
                            ' This entry is formatted as read, with only the kg suffix added.
                            oListView.Items.Add(Traduction("msg23")).SubItems.Add( _
                            Format((arrMassProperties(5)), "# ##0.## kg"))
                        End If
                    End If
                End If
                oListView.Items.Add(Traduction("msg18")).SubItems.Add(oSwDoc.IsSmartComponentDocument.ToString)
                oListView.Items.Add(Traduction("msg19")).SubItems.Add(oSwDoc.ToolboxPart.ToString)

            ' Assemblies repeat the part logic with their own labels and no body count or toolbox
            ' row.
            Case SwDmDocumentType.swDmDocumentAssembly
                If Not oConf Is Nothing Then
                    If oConf.GetConfigurationCount > 0 Then
                        Dim stConfName As String = oConf.GetActiveConfigurationName
                        Dim oConfig As SwDMConfiguration5 = oConf.GetConfigurationByName(stConfName)
                        Dim error1 As SwDmMassPropError
                        Dim arrMassProperties As Array = oConfig.GetMassProperties(error1)
                        If error1 = SwDmMassPropError.swDmMassPropErrorNone Then
                            oListView.Items.Add(Traduction("msg24")).SubItems.Add( _
                            Format((arrMassProperties(3)) * 1000.0, "# ##0.## dm3"))
                            oListView.Items.Add(Traduction("msg25")).SubItems.Add( _
                            Format((arrMassProperties(4)) * 100.0, "# ##0.## dm2"))
                            oListView.Items.Add(Traduction("msg26")).SubItems.Add( _
                            Format((arrMassProperties(5)), "# ##0.## kg"))
                        End If
                    End If

                End If
                oListView.Items.Add(Traduction("msg18")).SubItems.Add(oSwDoc.IsSmartComponentDocument.ToString)
            ' Drawings have no configurations here, so only the sheet count and the detached flag
            ' are shown.
            Case SwDmDocumentType.swDmDocumentDrawing
                oListView.Items.Add(Traduction("msg27")).SubItems.Add(oSwDoc.GetSheetCount.ToString)
                oListView.Items.Add(Traduction("msg28")).SubItems.Add(oSwDoc.IsDetachedDrawing.ToString)
        End Select
        ' The hyperlink count is added for any document that opened, including types matched by no
        ' case above.
        oListView.Items.Add(Traduction("msg29")).SubItems.Add(oSwDoc.GetHyperLinksCount.ToString)
        oSwDoc.CloseDoc()
    End Function

    ''''Where used - Références  ------------------------------------------------------------------------------
    Public Sub References(ByVal stPath As String, ByVal oTextBox As TextBox)
        ' Puts the folder containing the file into the text box; nothing is changed when the file
        ' does not exist.
        If Not File.Exists(stPath) Then Exit Sub
        stPath = System.IO.Path.GetDirectoryName(stPath)
        oTextBox.Text = stPath
    End Sub
    Public Function DefineWhereUsed(ByVal olvWhereUsed As System.Windows.Forms.ListView, _
    ByVal stPath As String, ByVal stPathFolder As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim olvi As ListViewItem
        Dim stData As String = ""
        ' Extensions that cannot be searched are rejected before the list is cleared, so the
        ' previous results stay visible under the warning.
        Select Case System.IO.Path.GetExtension(stPath).ToUpper
            Case ".DXF", ".DWG", ".SLDLFP", ".PRTDOT", ".ASMDOT", ".DRWDOT"
                MsgBox(Traduction("msg30"), MsgBoxStyle.Exclamation)
                If Not oSwDoc Is Nothing Then oSwDoc.CloseDoc()
                Exit Function
        End Select
        olvWhereUsed.Items.Clear()
        ' Refresh redraws the emptied list at once, before the possibly slow search below runs.
        olvWhereUsed.Refresh()
        If oSwDoc Is Nothing Then Exit Function
        Select Case System.IO.Path.GetExtension(stPath).ToUpper
            Case ".SLDDRW"
                ' Drawings are only reported with a message here; no search is made for them.
                MsgBox(Traduction("msg31"), MsgBoxStyle.Information)
            Case ".SLDPRT", ".SLDASM"
                Dim oSwSearch As SwDMSearchOption = swDataManager.GetSearchOptionObject()
                ' The search is limited to the single folder passed in, replacing any path left on
                ' the shared search object by an earlier call.
                oSwSearch.ClearAllSearchPaths()
                oSwSearch.AddSearchPath(stPathFolder)
                Dim astResult() As String = oSwDoc.WhereUsed(oSwSearch)
                ' A search with no result closes the document and returns, leaving the list empty.
                If astResult Is Nothing Then oSwDoc.CloseDoc() : Exit Function
                For Each st As String In astResult
                    ' Each path returned by the search is labelled as part, assembly or drawing
                    ' from its own file name.
                    Select Case GetDocumentTypeByName(st)
                        Case SwDmDocumentType.swDmDocumentPart : stData = Traduction("msg32")
                        Case SwDmDocumentType.swDmDocumentAssembly : stData = Traduction("msg33")
                        Case SwDmDocumentType.swDmDocumentDrawing : stData = Traduction("msg34")
                    End Select
                    olvi = olvWhereUsed.Items.Add(stData)
                    olvi.SubItems.Add(st)
                    ' Every row gets the same fixed status text, since the where-used search
                    ' returns only paths.
                    olvi.SubItems.Add(Traduction("msg35"))
                Next st
            Case Else
        End Select
        oSwDoc.CloseDoc()
    End Function

    Public Function ReferencesExterne(ByVal stPath As String, ByVal oListView As System.Windows.Forms.ListView) As Boolean

        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim olvi As ListViewItem
        Dim astNames As Array
        Dim avarStatus As Object = Nothing
        Dim oSwSearch As SwDMSearchOption
        Dim indice As Integer = 0
        Dim stData As String = ""
        oListView.Items.Clear()
        If oSwDoc Is Nothing Then Exit Function
        oSwSearch = swDataManager.GetSearchOptionObject
        ' Only part and assembly references are looked for, in the folder that holds the document
        ' itself.
        oSwSearch.SearchFilters = SwDmSearchFilters.SwDmSearchForPart Or SwDmSearchFilters.SwDmSearchForAssembly
        oSwSearch.ClearAllSearchPaths()
        oSwSearch.AddSearchPath(System.IO.Path.GetDirectoryName(stPath))
        ' avarStatus is filled alongside the names, one status per name in the same order, so
        ' indice must advance once for each name.
        astNames = oSwDoc.GetAllExternalReferences2(oSwSearch, avarStatus)
        If Not astNames Is Nothing Then
            For Each st As String In astNames
                Select Case GetDocumentTypeByName(st)
                    Case SwDmDocumentType.swDmDocumentPart : stData = Traduction("msg32")
                    Case SwDmDocumentType.swDmDocumentAssembly : stData = Traduction("msg33")
                    Case SwDmDocumentType.swDmDocumentDrawing : stData = Traduction("msg34")
                End Select
                olvi = oListView.Items.Add(stData)
                olvi.SubItems.Add(st)
                ' The status becomes the third column; a status that matches none of the three
                ' cases leaves that row with two columns.
                Select Case CInt(avarStatus(indice))
                    Case SwDmReferenceStatus.swDmReferenceExists : olvi.SubItems.Add(Traduction("msg36"))
                    Case SwDmReferenceStatus.swDmReferenceExistsWin8_3 : olvi.SubItems.Add(Traduction("msg37"))
                    Case SwDmReferenceStatus.swDmReferenceMissing : olvi.SubItems.Add(Traduction("msg38"))
                End Select
                indice += 1
            Next st
        End If
        oSwDoc.CloseDoc()
    End Function

    ' Aperçu    ----------------------------------------------------------------------------------------
    Public Function DefineEdrawingList(ByVal oListEdrawing As System.Windows.Forms.ComboBox _
    , ByVal stPath As String _
    , ByVal oEdrawingControl As AxEModelView.AxEModelViewControl) As Boolean
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim arrnames As String() = Nothing
        Dim oSwConf As SwDMConfigurationMgr
        ' Native files get their names from the Document Manager, while eDrawings files get them
        ' from the viewer control, so that control must already hold the file.
        Select Case GetDocumentTypeByName(stPath)
            Case SwDmDocumentType.swDmDocumentAssembly, SwDmDocumentType.swDmDocumentPart
                Select Case System.IO.Path.GetExtension(stPath).ToUpper
                    Case ".SLDPRT", ".SLDASM", ".PRTDOT", ".ASMDOT"
                        ' For native files the function returns here when the document cannot be
                        ' opened, before the combo box is cleared.
                        If oSwDoc Is Nothing Then Exit Function
                        oSwConf = oSwDoc.ConfigurationManager
                        If Not oSwConf Is Nothing Then
                            If oSwConf.GetConfigurationCount > 0 Then
                                arrnames = oSwConf.GetConfigurationNames()
                            Else
                                ' With no configuration count, a single entry made from the active
                                ' name plus a trailing space is used, so the list is never empty
                                ' for an open part or assembly.
                                arrnames = New String() {oSwConf.GetActiveConfigurationName & " "}
                            End If

                        Else
                            arrnames = New String() {" "}
                        End If
                    Case ".EPRT", ".EASM"
                        Dim indice As Integer
                        Dim cpt As Integer = oEdrawingControl.ConfigurationCount
                        ' A zero count leaves arrnames as Nothing, so the combo box stays empty
                        ' and no selection is made.
                        If cpt > 0 Then
                            ReDim arrnames(cpt - 1)
                        End If
                        For indice = 0 To cpt - 1
                            arrnames(indice) = oEdrawingControl.ConfigurationName(indice)
                        Next
                End Select
            Case SwDmDocumentType.swDmDocumentDrawing
                Select Case System.IO.Path.GetExtension(stPath).ToUpper
                    Case ".SLDDRW", ".DRWDOT"
                        If oSwDoc Is Nothing Then Exit Function
                        ' Drawing sheets take the place of configurations, so the combo box index
                        ' later becomes a sheet number for EdrawingView.
                        arrnames = oSwDoc.GetSheetNames()
                    Case ".EDRW"
                        Dim indice As Integer
                        Dim cpt As Integer = oEdrawingControl.SheetCount
                        If cpt > 0 Then
                            ReDim arrnames(cpt - 1)
                        End If
                        For indice = 0 To cpt - 1
                            arrnames(indice) = oEdrawingControl.SheetName(indice)
                        Next
                End Select
        End Select
        Dim st As String
        oListEdrawing.Items.Clear()
        If Not arrnames Is Nothing Then
            For Each st In arrnames
                oListEdrawing.Items.Add(st)
            Next
            ' The first entry is selected once the list is filled, which can in turn trigger
            ' selection handlers on the combo box.
            oListEdrawing.SelectedIndex = 0
        End If
        ' oSwDoc can be Nothing for eDrawings files, so the close is guarded here, unlike in most
        ' other routines.
        If Not oSwDoc Is Nothing Then oSwDoc.CloseDoc()
    End Function
    Public Function EdrawingView(ByRef oEDrawingView As AxEModelView.AxEModelViewControl, ByVal inConfiguration As Integer, ByVal stPath As String) As Boolean

        If Not File.Exists(stPath) Then
            Exit Function
        Else : If oEDrawingView Is Nothing Then Exit Function
            Try
                ' The viewer reloads only when another file is asked for, so changing the
                ' configuration of the same file just switches the view.
                If oEDrawingView.FileName <> stPath Then
                    oEDrawingView.CloseActiveDoc("")
                    oEDrawingView.OpenDoc(stPath, False, False, True, "")
                    ' The control's Tag keeps the path last opened through this routine.
                    oEDrawingView.Tag = stPath
                End If
                ' Index 0 leaves the view as opened; higher indexes select a configuration for
                ' models or a sheet for drawings, according to the extension.
                If inConfiguration > 0 Then
                    Select Case System.IO.Path.GetExtension(stPath).ToUpper
                        Case ".SLDPRT" : oEDrawingView.ShowConfiguration(inConfiguration)
                        Case ".SLDASM" : oEDrawingView.ShowConfiguration(inConfiguration)
                        Case ".SLDDRW" : oEDrawingView.ShowSheet(inConfiguration)
                        Case ".EPRT" : oEDrawingView.ShowConfiguration(inConfiguration)
                        Case ".EASM" : oEDrawingView.ShowConfiguration(inConfiguration)
                        Case ".EDRW" : oEDrawingView.ShowSheet(inConfiguration)
                    End Select
                End If
            Catch ex As Exception : MsgBox(ex.ToString, MsgBoxStyle.Critical)
            End Try
        End If
    End Function
    ''''''''Miniature ------------------------------------------------------------------------------
    Public Function DefineBitMapList(ByVal oListBitMap As System.Windows.Forms.ComboBox, _
    ByVal stPath As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = GetDocument(stPath, True)
        Dim arrnames As String() = Nothing
        ' The thumbnail list is cleared first, so a file that cannot be opened leaves it empty.
        oListBitMap.Items.Clear()
        If oSwDoc Is Nothing Then Exit Function
        Select Case GetDocumentTypeByName(stPath)
            Case SwDmDocumentType.swDmDocumentAssembly, SwDmDocumentType.swDmDocumentPart
                Dim oSwConf As SwDMConfigurationMgr = oSwDoc.ConfigurationManager
                If Not oSwConf Is Nothing Then
                    If oSwConf.GetConfigurationCount > 0 Then
                        arrnames = oSwConf.GetConfigurationNames
                    Else : arrnames = New String() {""}
                    End If
                Else : arrnames = New String() {""}
                End If
            Case SwDmDocumentType.swDmDocumentDrawing
                arrnames = oSwDoc.GetSheetNames()
        End Select
        If Not arrnames Is Nothing Then
            Dim st As String
            For Each st In arrnames
                oListBitMap.Items.Add(st)
            Next
            oListBitMap.SelectedIndex = 0
        End If
        oSwDoc.CloseDoc()
    End Function
    Public Function Preview(ByVal stPath As String, ByRef oPictureBox As PictureBox, ByVal stConfiguration As String) As Boolean
        Dim oSwDoc As SwDMDocument8 = Nothing
        ' The type is looked up from the name first, and the document is opened only for a known
        ' type; status starts at the failure value and is filled by the call.
        Dim docType As SwDmDocumentType = GetDocumentTypeByName(stPath)
        Dim status As SwDmDocumentOpenError = SwDmDocumentOpenError.swDmDocumentOpenErrorFail
        Dim ostdPicture As stdole.StdPicture = Nothing
        Dim inErreur As SwDmPreviewError
        If Not docType = SwDmDocumentType.swDmDocumentUnknown Then
            oSwDoc = swDataManager.GetDocument(stPath, docType, True, status)
        End If
        If oSwDoc Is Nothing Then Exit Function
        Select Case docType
            Case SwDmDocumentType.swDmDocumentAssembly, SwDmDocumentType.swDmDocumentPart
                Dim oConf As SwDMConfigurationMgr = oSwDoc.ConfigurationManager
                ' The "msg45" entry stands for no particular configuration, so the active
                ' configuration's thumbnail is shown instead.
                If stConfiguration = Traduction("msg45") Then
                    stConfiguration = oConf.GetActiveConfigurationName
                End If
                Dim oSwConf As SwDMConfiguration5 = oConf.GetConfigurationByName(stConfiguration)
                ' inErreur receives the preview result code, which is checked together with the
                ' returned picture below.
                ostdPicture = oSwConf.GetPreviewBitmap(inErreur)
            ' Drawings produce no picture here, so ostdPicture stays Nothing and the picture box
            ' is cleared.
            Case SwDmDocumentType.swDmDocumentDrawing
        End Select
        If inErreur = SwDmPreviewError.swDmPreviewNoError And Not ostdPicture Is Nothing Then
            oPictureBox.Image = ConvertStdPictureToImage(ostdPicture)
        Else : oPictureBox.Image = Nothing
        End If
        oSwDoc.CloseDoc()
    End Function
    Private Function ConvertStdPictureToImage(ByVal oStdPicture As stdole.StdPicture) As Image
        ' The StdPicture handle is a bitmap handle stored as an integer, so it is wrapped in an
        ' IntPtr for the GDI+ call.
        Dim hBitmap As IntPtr = New IntPtr(oStdPicture.Handle)
        Return Image.FromHbitmap(hBitmap)

    End Function
    ''''''''Refresh ------------------------------------------------------------------------------
    Public Function AddFileToList(ByVal oComboBox As ComboBox, ByVal stPathName As String) As Boolean
        If Not File.Exists(stPathName) Then Exit Function
        Dim oCol As New Collection
        Dim str As String
        Select Case System.IO.Path.GetExtension(stPathName).ToUpper
            ' Only the listed SolidWorks, eDrawings and exchange extensions enter the history
            ' list; other files are ignored without a message.
            Case ".SLDPRT", ".SLDASM", ".SLDDRW", ".EPRT", ".EASM", ".EDRW", ".DXF", ".DWG", _
                    ".SLDLFP", ".PRTDOT", ".ASMDOT", ".DRWDOT", ".3DXML", ".EDW"
                ' Tag holds "Wait" while the items are rebuilt and is reset to an empty string
                ' afterwards, so code that reads Tag can tell a rebuild is in progress.
                oComboBox.Tag = "Wait"
                ' The new path goes first and each other entry follows in its old order, with any
                ' earlier copy of the same path dropped; for example items B, A with A added
                ' become A, B.
                oCol.Add(stPathName)
                For Each str In oComboBox.Items
                    If str <> stPathName Then oCol.Add(str)
                Next str
                oComboBox.Items.Clear()
                For Each str In oCol
                    oComboBox.Items.Add(str)
                Next str
                oComboBox.Tag = ""
                ' Setting Text after the rebuild shows the new path in the combo box edit field.
                oComboBox.Text = stPathName
        End Select
    End Function
    Public Function isValideFile(ByVal stPathName As String) As Boolean
        ' The extension is upper-cased, so the test ignores case, and both groups of accepted
        ' extensions return True; any other extension, or a name without one, returns False.
        Select Case System.IO.Path.GetExtension(stPathName).ToUpper
            Case ".DXF", ".DWG", ".SLDLFP", ".PRTDOT", ".ASMDOT", ".DRWDOT"
                Return True
            Case ".SLDPRT", ".SLDASM", ".SLDDRW"
                Return True
            Case Else : Return False
        End Select
    End Function
End Module
