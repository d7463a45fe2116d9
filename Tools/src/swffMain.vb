' Runs a viewer window for design files: it loads translated UI text from an XML resource embedded
' in the assembly, restores a list of recent file paths and the last tab from the per-user
' settings store, and adds a file passed on the command line. Choosing a path in swfcbAddress
' drives the rest: it sets which preview lists are visible, refills the bitmap, configuration and
' viewer lists, then re-runs the handler of the current tab. The property buttons open the
' swffProperty dialog, write through SwDocumentMgr, save and close the document, and then rebuild
' the property list. While GetRegister fills the address list, the Tag of swfcbAddress is
' non-empty, and that blocks the selection handler. The form is moved with mouse handlers on the
' form itself and resized with handlers on swfpb4.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Reflection
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Imports Tools.mdlTraduction
Imports Tools.mdlStandard
Imports Tools.mdlProgramme
Imports Tools.mdlSolidWorksDM

Partial Public Class swffMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the translation XML must be loaded before TraductionsThisForm runs, the
    ''' saved list must be read before the command-line file is added, and the saved window state is
    ''' applied last. GetRegister runs in both branches, so the recent list is restored whether or
    ''' not an argument is given. Any exception is shown in a critical message box and does not
    ''' abort the form.
    ''' </summary>
    Private Sub swffMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Déclaration des variables
        Dim arrfArguments() As String = System.Environment.GetCommandLineArgs()
        Dim StreamFormsXML As IO.Stream
        Dim strArgv As String

        Try
            ' The resource name must match the embedded file's full manifest name, namespace
            ' prefix included. If no such resource exists, GetManifestResourceStream returns
            ' Nothing instead of throwing.
            StreamFormsXML = Assembly.GetExecutingAssembly().GetManifestResourceStream("Tools.NLSViewer.xml")
            xmlNLSDoc.Load(StreamFormsXML)
            TraductionsThisForm()

            swflVersion.Text = "v " & Microsoft.VisualBasic.Left(Application.ProductVersion, 10)


            'Traitement des attributs
            If UBound(arrfArguments) > 0 Then
                'Lecture de la base de registre
                GetRegister()
                'Transforme les noms de fichiers abrégés en noms complets
                If InStr(arrfArguments(1), "~") > 0 Then
                    ' Element 0 of the argument array is the program itself, so UBound > 0 means
                    ' at least one user argument was given. A "~" marks an 8.3 short name, and
                    ' only such names are expanded to long form before the existence check.
                    strArgv = GetLongPath(arrfArguments(1))
                Else
                    strArgv = arrfArguments(1)
                End If
                'Si les fichiers existent
                If File.Exists(strArgv) Then AddFileToList(swfcbAddress, strArgv)
            Else
                'Lecture de la base de registre
                GetRegister()
            End If

            'Récupère les angles et positions de la fenêtre précédente
            GetFormState(Me)
            ' The logos were spread while InitializeComponent had set no MinimumSize yet.
            swffMain_Resize(Me, EventArgs.Empty)

        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace as well as the message.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' An empty bitmap selection, for example after the list was cleared for a file type that hides
    ''' it, skips the preview. Otherwise the chosen entry of the current file is drawn into
    ''' swfpbPreview.
    ''' </summary>
    Private Sub swfcbListBitMap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfcbListBitMap.SelectedIndexChanged
        'Déclaration des variables
        Dim strListBitMap As String = swfcbListBitMap.Text
        Dim strTextPath As String = swfcbAddress.Text

        If strListBitMap = "" Then Exit Sub

        Preview(strTextPath, swfpbPreview, strListBitMap)
    End Sub

    ''' <summary>
    ''' Maps each tab index to the loader for that tab. Callers pass Nothing so that the visible tab
    ''' can be refreshed after the address changes. The case order is not the index order: 3 is
    ''' references and 2 is configurations.
    ''' </summary>
    Private Sub swftcTabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swftcTabs.SelectedIndexChanged

        Select Case swftcTabs.SelectedIndex
            Case 0
                swfcbListBitMap_SelectedIndexChanged(Nothing, Nothing)
            Case 1
                swfcbListEDrawing_SelectedIndexChanged(Nothing, Nothing)
            Case 3
                ReferencesExterne(swfcbAddress.Text, swflvReferences)
                References(swfcbAddress.Text, swftbPathReferences)
            Case 2
                swfcbListConfigurations_SelectedIndexChanged(Nothing, Nothing)
            Case 4
                ' Nodes(0) needs DefineInfoDoc to leave at least one node, or it throws. Selecting
                ' it lets swftvInfosSW_AfterSelect fill the detail list for that node.
                DefineInfoDoc(swftvInfosSW)
                swftvInfosSW.SelectedNode = swftvInfosSW.Nodes(0)
        End Select
    End Sub

    ''' <summary>
    ''' Moves the window so that the point grabbed on MouseDown stays under the cursor. For example,
    ''' if the press was at (40, 10) and the cursor is now at screen (500, 300), Left becomes 460
    ''' and Top becomes 290.
    ''' </summary>
    Private Sub swffMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Cursor = Cursors.Hand
            Me.Left = MousePosition.X - inPosX
            Me.Top = MousePosition.Y - inPosY
        End If
    End Sub

    ''' <summary>
    ''' Records where inside the form the drag started, for use by swffMain_MouseMove.
    ''' </summary>
    Private Sub swffMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            inPosX = e.X
            inPosY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Restores the arrow for both the move drag and the swfpb4 resize drag, since each of them
    ''' sets the hand cursor.
    ''' </summary>
    Private Sub swffMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' e.Node.Index is the position among sibling nodes, so only the first three nodes of a level
    ''' load anything, and any other index leaves swflvInfoSW unchanged.
    ''' </summary>
    Private Sub swftvInfosSW_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles swftvInfosSW.AfterSelect
        'Déclaration des variables
        Dim strTextPath As String = swfcbAddress.Text

        Select Case e.Node.Index
            Case 0
                DefineInfoFile(swflvInfoSW, strTextPath)
            Case 1
                DefineInfoSW(swflvInfoSW, strTextPath)
            Case 2
                DefineSummary(swflvInfoSW, strTextPath)

        End Select

    End Sub

    ''' <summary>
    ''' A document is closed in the viewer only when its Tag holds the path of an existing file. The
    ''' Tag is cleared first. Window state and settings are saved while the controls still hold the
    ''' list items and the tab index that SetRegister reads.
    ''' </summary>
    Private Sub swffMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If File.Exists(CType(swfEDrawingView.Tag, String)) Then
            swfEDrawingView.Tag = ""
            swfEDrawingView.CloseActiveDoc("")
        End If

        'Mémorisation des angles et postions de la fenêtre
        SaveFormState(Me)

        'Ecriture de la base de registre
        SetRegister()

    End Sub

    ''' <summary>
    ''' Stores the press position inside the resize grip swfpb4.
    ''' </summary>
    Private Sub swfpb4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpb4.MouseDown
        If e.Button = MouseButtons.Left Then
            inPosSizeX = e.X
            inPosSizeY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Sets the size so that the form's bottom-right corner follows the cursor. For example, with
    ''' Left = 100 and the cursor at screen X = 700, Width becomes 600.
    ''' </summary>
    Private Sub swfpb4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpb4.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Cursor = Cursors.Hand
            Me.Width = MousePosition.X - Me.Left
            Me.Height = MousePosition.Y - Me.Top
        End If
    End Sub

    ''' <summary>
    ''' Exits while the Tag is non-empty, which is true while GetRegister adds items, and exits for
    ''' paths that no longer exist, which leaves the previous previews in place.
    ''' </summary>
    Private Sub swfcbAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfcbAddress.SelectedIndexChanged
        'Déclaration des variables
        Dim intWhereInFile, intLengthFile As Integer
        Dim strTextPath, strExtension As String

        If swfcbAddress.Tag <> "" Then Exit Sub

        strTextPath = swfcbAddress.Text

        If Not File.Exists(strTextPath) Then Exit Sub

        'Nettoyage des aperçus
        swfpbPreview.Image = Nothing

        swfEDrawingView.Cursor = Cursors.WaitCursor

        GetNextFile(strTextPath, 0, intWhereInFile, intLengthFile)

        ' The extension is upper-cased so the cases match any spelling; for example "part.sldprt"
        ' gives ".SLDPRT".
        strExtension = Path.GetExtension(strTextPath).ToUpper
        'Selectionne les types de composants
        Select Case strExtension
            ' Only the .EPRT, .EASM and .EDRW case shows the viewer list. The native part,
            ' assembly, drawing and template cases show the bitmap list, and .DXF, .DWG, .3DXML,
            ' .EDW and .SLDLFP hide both. An extension not listed keeps the visibility left by the
            ' previous file.
            Case ".SLDPRT", ".SLDASM", ".PRTDOT", ".ASMDOT"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = True
                swflListBitMap.Visible = True
            Case ".SLDDRW", ".DRWDOT"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = True
                swflListBitMap.Visible = True
            Case ".DXF", ".DWG"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = False
                swflListBitMap.Visible = False
            Case ".EPRT", ".EASM", ".EDRW"
                swflListEDrawing.Visible = True
                swfcbListEDrawing.Visible = True
                swfcbListBitMap.Visible = False
                swflListBitMap.Visible = False
            Case ".3DXML"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = False
                swflListBitMap.Visible = False
            Case ".EDW"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = False
                swflListBitMap.Visible = False
            Case ".SLDLFP"
                swflListEDrawing.Visible = False
                swfcbListEDrawing.Visible = False
                swfcbListBitMap.Visible = False
                swflListBitMap.Visible = False
        End Select

        ' The lists are refilled for the new file before the tab handler runs, because the tab
        ' handlers read the selections of these lists.
        DefineBitMapList(swfcbListBitMap, strTextPath)

        DefineConfigurationsList(swfcbListConfigurations, strTextPath)

        DefineEdrawingList(swfcbListEDrawing, strTextPath, swfEDrawingView)

        ' Re-evaluates the Modify and Delete buttons against the rebuilt property selection.
        swflvProperties_SelectedIndexChanged(Nothing, Nothing)

        ' Where-used results belong to the previous file. Only the search button rebuilds them.
        swflvWhereUsed.Items.Clear()

        ' Reloads whichever tab is visible, so the new file shows there without the user switching
        ' tabs.
        swftcTabs_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    Private Sub swfcbAddress_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles swfcbAddress.DragDrop
        ' With autoConvert True, the FileDrop data comes back as an array of paths, and each path
        ' goes through AddFileToList.
        For Each item As String In e.Data.GetData(DataFormats.FileDrop, True)
            AddFileToList(swfcbAddress, item)
        Next
    End Sub

    Private Sub swfcbAddress_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles swfcbAddress.DragEnter
        ' The drop is accepted only for file lists. Any other data keeps the default effect, so
        ' DragDrop is not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Writes the address items as File1..FileN in list order, followed by Number = N and the tab
    ''' index, using SaveSetting under the product name. For example, three items give File1 to
    ''' File3 and Number "3". Older FileK keys above N are not removed, but GetRegister reads only
    ''' up to Number.
    ''' </summary>
    Private Sub SetRegister()
        'Ecriture des valeurs dans la base de registres
        Dim intNbr As Integer
        Dim strAppName As String = Application.ProductName
        Dim strSection As String = "Variables"
        Dim strFiles As String

        For Each strFiles In swfcbAddress.Items
            intNbr += 1
            SaveSetting(strAppName, strSection, "File" & intNbr.ToString, strFiles)
        Next

        SaveSetting(strAppName, strSection, "Number", CType(intNbr, String))
        SaveSetting(strAppName, strSection, "Tab", CType(swftcTabs.SelectedIndex, String))
    End Sub

    ''' <summary>
    ''' Reads at most 15 saved paths and skips any that no longer exist, so the list can come back
    ''' shorter than it was saved. When Number is absent, the default "1" reads File1, whose default
    ''' value fails File.Exists, so nothing is added on a first run.
    ''' </summary>
    Private Sub GetRegister()
        'Lecture des valeurs dans la base de registres
        Dim strFiles As String
        Dim strAppName As String = Application.ProductName
        Dim strSection As String = "Variables"
        Dim intNbr As Integer
        Dim intCount As Integer

        ' GetSetting returns a string, and here it is converted to Integer implicitly. A
        ' non-numeric value throws, and the Try in swffMain_Load catches it.
        intNbr = GetSetting(strAppName, strSection, "Number", "1")

        ' For example, a saved Number of 20 reads only File1 to File15.
        If intNbr > 15 Then intNbr = 15

        ' This must be set before the items are added and cleared right after. See the guard at
        ' the top of swfcbAddress_SelectedIndexChanged.
        swfcbAddress.Tag = "Wait"

        For intCount = 1 To intNbr
            strFiles = GetSetting(strAppName, strSection, "File" & intCount.ToString, "")
            If File.Exists(strFiles) Then swfcbAddress.Items.Add(strFiles)
        Next

        swfcbAddress.Tag = ""

        ' When no tab was saved, the current index is used as the default, which leaves the
        ' selection unchanged.
        swftcTabs.SelectedIndex = CType(GetSetting(strAppName, strSection, "Tab", CType(swftcTabs.SelectedIndex, String)), Integer)

    End Sub

    ''' <summary>
    ''' Rebuilds a path from a drive-letter form such as "X:\..." by calling Dir on each growing
    ''' prefix and joining the names it returns. A trailing "\" is added so that the last component
    ''' is also followed by a separator. The search starts at character 4 so the root separator is
    ''' skipped. If any prefix is not found, the whole result is "".
    ''' </summary>
    Public Function GetLongPath(ByVal sShortName As String) As String
        Dim nPos As Integer
        Dim sLongName As String = ""

        sShortName = sShortName & "\"

        'En commençant le 4 caractère, on cherche le prochain "\" 
        nPos = InStr(4, sShortName, "\")

        'Nous venons de trouver le lecteur, on le rajoute donc
        'dans la chaîne retournée

        Do While nPos

            'On cherche les répertoires et sous-répertoires
            'ainsi que leur homologues longs

            Dim strDir As String = Dir(Microsoft.VisualBasic.Left(sShortName, nPos - 1), FileAttribute.Hidden Or _
                FileAttribute.System Or FileAttribute.Directory)

            ' For example, with "C:\PROGRA~1\a.txt\" the first prefix is "C:\PROGRA~1". If Dir
            ' reports "Program Files", the result grows to "\Program Files", and the next prefix
            ' then adds "\a.txt".
            Select Case strDir
                Case ""
                    Return ""
                Case Else
                    sLongName = sLongName & "\" & strDir
            End Select

            'On ira chercher si on retrouve le prochain séparateur
            nPos = InStr(nPos + 1, sShortName, "\")

        Loop

        ' Only the drive part "C:" is taken from the input, and the names collected by the loop
        ' follow it.
        Return Microsoft.VisualBasic.Left(sShortName, 2) & sLongName

    End Function

    ''' <summary>
    ''' The dialog opens modally, and TopMost is lowered first so that this form cannot cover it. An
    ''' empty name is treated as no input. Combo indexes 0 to 3 map to the text, date, number and
    ''' yes/no types. The property is added to the document or to the selected configuration, the
    ''' file is saved and closed, and then the list is reloaded.
    ''' </summary>
    Private Sub swfbPropertyAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfbPropertyAdd.Click
        'Déclaration des variables
        Dim SwType As SwDocumentMgr.SwDmCustomInfoType, blReturn As Boolean
        Dim strTextPath As String = swfcbAddress.Text, blTop As Boolean
        Dim swfProperty As swffProperty
        Dim swDMDocument As SwDocumentMgr.SwDMDocument8
        Dim swDMConfig As SwDocumentMgr.SwDMConfiguration5
        Dim swDMCustomMgr As SwDocumentMgr.SwDMConfigurationMgr

        If Not File.Exists(strTextPath) Then Exit Sub

        blTop = TopMost
        swfProperty = New swffProperty

        TopMost = False

        TraduitFromProperties(swfProperty)

        swfProperty.ShowDialog()

        TopMost = blTop

        If swfProperty.swftbName.Text = "" Then Exit Sub

        swDMDocument = GetDocument(strTextPath, False)
        If swDMDocument Is Nothing Then Exit Sub

        Select Case swfProperty.swfcbType.SelectedIndex
            Case 0
                SwType = SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoText
            Case 1
                SwType = SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoDate
            Case 2
                SwType = SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoNumber
            Case 3
                SwType = SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoYesOrNo
        End Select

        ' When the configuration combo shows the translated text for key msg45, the property goes
        ' on the document itself. Any other text is looked up as a configuration name.
        If swfcbListConfigurations.Text = Traduction("msg45") Then
            blReturn = swDMDocument.AddCustomProperty(swfProperty.swftbName.Text, SwType, swfProperty.swftbValue.Text)
        Else
            swDMCustomMgr = swDMDocument.ConfigurationManager
            If swDMCustomMgr Is Nothing Then Exit Sub
            swDMConfig = CType(swDMCustomMgr.GetConfigurationByName(swfcbListConfigurations.Text), SwDocumentMgr.SwDMConfiguration5)
            If swDMConfig Is Nothing Then Exit Sub

            blReturn = swDMConfig.AddCustomProperty(swfProperty.swftbName.Text, SwType, swfProperty.swftbValue.Text)
        End If

        swfProperty.Close()

        ' Saving and closing come before the refresh, so GetListProperties reads the file that was
        ' just written.
        swDMDocument.Save()
        swDMDocument.CloseDoc()

        swfcbListConfigurations_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Modify and Delete are enabled exactly when at least one property row is selected. Other
    ''' handlers call this with Nothing after they rebuild the list.
    ''' </summary>
    Private Sub swflvProperties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflvProperties.SelectedIndexChanged

        If swflvProperties.SelectedItems.Count > 0 Then
            swfbPropertyModify.Enabled = True
            swfbPropertySuppress.Enabled = True
        Else
            swfbPropertyModify.Enabled = False
            swfbPropertySuppress.Enabled = False
        End If
    End Sub

    Private Sub swfpbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close raises the Closing handler, which saves state and settings, before End stops the
        ' process.
        Me.Close()
        End
    End Sub

    Private Sub swfpbPunaise_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub swfpbPunaise_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub swfpbClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub swfpbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with one message for a single property and, for several, the msg48
    ''' text used as the Format pattern for the count. It then deletes each selected name from the
    ''' document or from the chosen configuration, saves, and closes it.
    ''' </summary>
    Private Sub swfbPropertySuppress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfbPropertySuppress.Click
        'Déclaration des variables
        Dim intNbr As Integer
        Dim strTextPath As String = swfcbAddress.Text
        Dim strPropertyName As String
        Dim swfListItem As System.Windows.Forms.ListViewItem
        Dim swDMDocument As SwDocumentMgr.SwDMDocument8
        Dim swDMConfig As SwDocumentMgr.SwDMConfiguration5
        Dim blReturn As Boolean
        Dim strReponse As MsgBoxResult

        If Not File.Exists(strTextPath) Then Exit Sub
        If swflvProperties.SelectedItems.Count = 0 Then Exit Sub

        strPropertyName = ""
        intNbr = swflvProperties.SelectedItems.Count

        Select Case intNbr
            Case 0
                Exit Sub
            Case 1
                strReponse = MsgBox(Traduction("msg47"), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, swfpbBar.Text)
            Case Is > 1
                strReponse = MsgBox(Format(intNbr, Traduction("msg48")), MsgBoxStyle.Question Or MsgBoxStyle.YesNo, swfpbBar.Text)
        End Select

        ' Only an explicit No cancels. A Yes continues to the deletions.
        If strReponse = MsgBoxResult.No Then Exit Sub

        swDMDocument = GetDocument(strTextPath, False)
        If swDMDocument Is Nothing Then Exit Sub

        If swfcbListConfigurations.Text = Traduction("msg45") Then
            For Each swfListItem In swflvProperties.SelectedItems
                strPropertyName = swfListItem.Text
                blReturn = swDMDocument.DeleteCustomProperty(strPropertyName)
            Next
        Else
            swDMConfig = CType(swDMDocument.ConfigurationManager.GetConfigurationByName(swfcbListConfigurations.Text), SwDocumentMgr.SwDMConfiguration5)

            If swDMConfig Is Nothing Then Exit Sub

            For Each swfListItem In swflvProperties.SelectedItems
                strPropertyName = swfListItem.Text
                blReturn = swDMConfig.DeleteCustomProperty(strPropertyName)
            Next
        End If

        swDMDocument.Save()
        swDMDocument.CloseDoc()

        ' The reload clears the selection, so the button states are re-checked afterwards.
        swfcbListConfigurations_SelectedIndexChanged(Nothing, Nothing)
        swflvProperties_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Only the first selected row is edited. The name and type fields are prefilled or disabled,
    ''' so only the value can change, and SetCustomProperty writes the new value under the existing
    ''' name on the document or the chosen configuration.
    ''' </summary>
    Private Sub swfbPropertyModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfbPropertyModify.Click
        'Déclaration des variables
        Dim blTop As Boolean
        Dim strTextPath As String = swfcbAddress.Text
        Dim strPropertyName, strPropertyTypeName, strPropertyValueOut As String
        Dim swfProperty As swffProperty
        Dim swDMDocument As SwDocumentMgr.SwDMDocument8
        Dim swDMConfig As SwDocumentMgr.SwDMConfiguration5

        If Not File.Exists(strTextPath) Then Exit Sub
        If swflvProperties.SelectedItems.Count = 0 Then Exit Sub

        blTop = TopMost
        swfProperty = New swffProperty
        TopMost = False

        ' Columns 0, 1 and 2 of the row are read as name, type and value, which is the order in
        ' which the property list must be filled.
        strPropertyName = swflvProperties.SelectedItems.Item(0).Text
        strPropertyTypeName = swflvProperties.SelectedItems.Item(0).SubItems(1).Text
        strPropertyValueOut = swflvProperties.SelectedItems.Item(0).SubItems(2).Text
        TraduitFromProperties(swfProperty)

        swfProperty.swftbName.Text = strPropertyName
        swfProperty.swftbValue.Text = strPropertyValueOut

        swfProperty.swftbName.Enabled = False
        swfProperty.swfcbType.Enabled = False
        swfProperty.ShowDialog()

        TopMost = blTop

        If swfProperty.swftbName.Text = "" Then Exit Sub

        swDMDocument = GetDocument(strTextPath, False)
        If swDMDocument Is Nothing Then Exit Sub
        If swfcbListConfigurations.Text = Traduction("msg45") Then
            swDMDocument.SetCustomProperty(strPropertyName, swfProperty.swftbValue.Text)
        Else
            swDMConfig = CType(swDMDocument.ConfigurationManager.GetConfigurationByName(swfcbListConfigurations.Text), SwDocumentMgr.SwDMConfiguration5)

            If swDMConfig Is Nothing Then Exit Sub

            swDMConfig.SetCustomProperty(strPropertyName, swfProperty.swftbValue.Text)
        End If
        swfProperty.Dispose()
        swDMDocument.Save()
        swDMDocument.CloseDoc()


        swfcbListConfigurations_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each viewer toolbar picture box darkens on MouseEnter and returns to ControlLight on
    ''' MouseLeave, acting as a hover highlight.
    ''' </summary>
    Private Sub swfpbEDWSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWSave.MouseEnter
        swfpbEDWSave.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWSave.MouseLeave
        swfpbEDWSave.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWPrint.MouseEnter
        swfpbEDWPrint.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWPrint.MouseLeave
        swfpbEDWPrint.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWSelect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWSelect.MouseEnter
        swfpbEDWSelect.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWSelect.MouseLeave
        swfpbEDWSelect.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWMass_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWMass.MouseEnter
        swfpbEDWMass.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWMass_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWMass.MouseLeave
        swfpbEDWMass.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWZoomFit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWZoomFit.MouseEnter
        swfpbEDWZoomFit.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWZoomFit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWZoomFit.MouseLeave
        swfpbEDWZoomFit.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWAnimate_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWAnimate.MouseEnter
        swfpbEDWAnimate.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWAnimate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWAnimate.MouseLeave
        swfpbEDWAnimate.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWStop_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWStop.MouseEnter
        swfpbEDWStop.BackColor = SystemColors.ControlDark
    End Sub

    Private Sub swfpbEDWStop_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbEDWStop.MouseLeave
        swfpbEDWStop.BackColor = SystemColors.ControlLight
    End Sub

    Private Sub swfpbEDWSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWSave.Click
        swfEDrawingView.Save("", True, "")
    End Sub

    Private Sub swfpbEDWPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWPrint.Click
        ' eScaleToFit makes the print fit the page.
        swfEDrawingView.Print2(True, "", False, False, True, EModelView.EMVPrintType.eScaleToFit)
    End Sub

    ''' <summary>
    ''' Reads volume, surface area, density and mass from the viewer and shows them in one message.
    ''' The unit labels are literal text in the format patterns, and no unit conversion happens
    ''' here.
    ''' </summary>
    Private Sub swfpbEDWMass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWMass.Click
        'Déclaration des variables
        Dim dblVolume, dblArea, dblDensity, dblMass As Double

        dblVolume = swfEDrawingView.MassProperty(EModelView.EMVMassProperty.eMVVolume)
        dblArea = swfEDrawingView.MassProperty(EModelView.EMVMassProperty.emvSurfaceArea)
        dblDensity = swfEDrawingView.MassProperty(EModelView.EMVMassProperty.emvDensity)
        dblMass = swfEDrawingView.MassProperty(EModelView.EMVMassProperty.emvMass)

        ' A mass of -1 is taken to mean that the model has no mass data, so msg44 is shown instead
        ' of the values.
        If dblMass = -1 Then
            MsgBox(Traduction("msg44"), MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The space in "# ##0.##" is a literal between digit groups; for example, a volume of
        ' 1234.5 prints as "1 234.5 m3".
        MsgBox(Traduction("msg40") & " = " & Format(dblVolume, "# ##0.## m3") & vbNewLine & _
               Traduction("msg41") & " = " & Format(dblArea, "# ###.## m²") & vbNewLine & _
               Traduction("msg42") & " = " & Format(dblDensity, "0.##") & vbNewLine & _
               Traduction("msg43") & " = " & Format(dblMass, "0.## Kg") & vbNewLine, MsgBoxStyle.Information)

    End Sub

    Private Sub swfpbEDWZoomFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWZoomFit.Click
        swfEDrawingView.ViewOrientation = EModelView.EMVViewOrientation.eMVOrientationZoomToFit
    End Sub

    Private Sub swfpbEDWSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWSelect.Click
        swfEDrawingView.ViewOperator = EModelView.EMVOperators.eMVOperatorSelect
    End Sub

    Private Sub swfpbEDWAnimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWAnimate.Click
        swfEDrawingView.Animate(EModelView.EMVAnimateAction.eMVContinuous)
    End Sub

    Private Sub swfpbEDWStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbEDWStop.Click
        ' Stopping the animation also returns the view to its home orientation.
        swfEDrawingView.Animate(EModelView.EMVAnimateAction.eMVStop)
        swfEDrawingView.ViewOrientation = EModelView.EMVViewOrientation.eMVOrientationHome
    End Sub

    ''' <summary>
    ''' For .SLDPRT and .SLDASM files, an empty selection skips loading. For any other extension,
    ''' EdrawingView is called even when nothing is selected, and it receives the SelectedIndex
    ''' rather than the text.
    ''' </summary>
    Private Sub swfcbListEDrawing_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfcbListEDrawing.SelectedIndexChanged
        'Déclaration des variables
        Dim strTextPath, strExtension, strEdwConfig As String

        strTextPath = swfcbAddress.Text
        strEdwConfig = swfcbListEDrawing.Text

        strExtension = Path.GetExtension(strTextPath).ToUpper
        Select Case strExtension
            Case ".SLDPRT", ".SLDASM"
                If strEdwConfig = "" Then Exit Sub
        End Select

        EdrawingView(swfEDrawingView, swfcbListEDrawing.SelectedIndex, strTextPath)

    End Sub

    ''' <summary>
    ''' The wait cursor covers the search, which runs against the folder in swftbPathReferences for
    ''' the current file.
    ''' </summary>
    Private Sub swfbShearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfbShearch.Click
        Me.Cursor = Cursors.WaitCursor

        DefineWhereUsed(swflvWhereUsed, swfcbAddress.Text, swftbPathReferences.Text)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The browser starts at the current folder only if that folder exists. Its result is accepted
    ''' only when it names an existing directory, so a cancel leaves the text as the preset
    ''' selection.
    ''' </summary>
    Private Sub swfbPathReferences_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfbPathReferences.Click
        Dim strPath As String

        strPath = swftbPathReferences.Text

        If Directory.Exists(strPath) Then swffbFolder.SelectedPath = strPath

        swffbFolder.ShowDialog()


        strPath = swffbFolder.SelectedPath

        If Directory.Exists(strPath) Then swftbPathReferences.Text = strPath

    End Sub

    ''' <summary>
    ''' Fills the property list for the current file and the configuration or document entry
    ''' currently shown. The add, modify and delete handlers call this after they save.
    ''' </summary>
    Private Sub swfcbListConfigurations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfcbListConfigurations.SelectedIndexChanged

        Dim strFullPath As String = swfcbAddress.Text

        GetListProperties(swflvProperties, strFullPath, swfcbListConfigurations.Text)

    End Sub

End Class
