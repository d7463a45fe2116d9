' Event handlers for the main viewer window. They translate its captions, keep the address combo
' and the viewer in step, and copy, cut and paste custom properties through the clipboard. They
' also run a drawn title bar that moves, pins, minimises, maximises and closes the form.
' Navigation (Enter in the address box, double-clicks in the reference lists, the open dialog,
' previous and next) ends in AddFileToList on swfcbAddress, and most of these paths also call
' swfcbAddress_SelectedIndexChanged. Picture boxes act as buttons by swapping images from
' stFolderPictures or swfilIcones on mouse events, and dragging relies on MouseDown filling inPosX
' and inPosY before MouseMove reads them.
Option Explicit On

#Region "Imports"
Imports System.IO
Imports EModelView
Imports SwDocumentMgr
Imports System.Runtime.InteropServices
#End Region

Partial Public Class swffMain
    Inherits System.Windows.Forms.Form

#Region "Composants Créés par le Concepteur Windows Form "

#End Region

#Region "Traductions"
    ''' <summary>
    ''' Applies the shared translation routine to this form and its tooltips, then sets the path
    ''' button caption afterwards so that the translated value cannot overwrite "...".
    ''' </summary>
    Private Sub TraductionsThisForm()

        '~~> Traduction automatique
        Call TraductionsForm(Me, Nothing, swfToolTip)

        '~~> Cas Particulier
        swfbPathReferences.Text = "..."
    End Sub

    ''' <summary>
    ''' Fills a swffProperty dialog's captions, buttons and type combo from translation keys built
    ''' as "swffProperty.&lt;control&gt;.Text".
    ''' </summary>
    Private Sub TraduitFromProperties(ByVal oForm As swffProperty)

        oForm.Text = Traduction("swffProperty.Text")
        oForm.Label1.Text = Traduction("swffProperty.Label1.Text")
        oForm.Label2.Text = Traduction("swffProperty.Label2.Text")
        oForm.Label3.Text = Traduction("swffProperty.Label3.Text")

        oForm.swfbCancel.Text = Traduction("swffProperty.swfbCancel.Text")
        oForm.swfbOK.Text = Traduction("swffProperty.swfbOK.Text")

        ' Clearing first keeps the combo at exactly four entries even if the same dialog is
        ' translated twice.
        oForm.swfcbType.Items.Clear()
        oForm.swfcbType.Items.Add(Traduction("swffProperty.swfcbType.0.Text"))
        oForm.swfcbType.Items.Add(Traduction("swffProperty.swfcbType.1.Text"))
        oForm.swfcbType.Items.Add(Traduction("swffProperty.swfcbType.2.Text"))
        oForm.swfcbType.Items.Add(Traduction("swffProperty.swfcbType.3.Text"))
        ' Preselects the first type by setting the text to the same translated string as item 0.
        oForm.swfcbType.Text = Traduction("swffProperty.swfcbType.0.Text")

    End Sub

#End Region

#Region "Evenement EDrawingsFrame =========================================="
    ''' <summary>
    ''' Runs when the viewer control finishes loading, and reads the file name back from the control
    ''' so it reflects what the control actually opened.
    ''' </summary>
    Private Sub swfEDrawingView_OnFinishedLoadingDocument(ByVal sender As Object, ByVal e As AxEModelView._IEModelViewControlEvents_OnFinishedLoadingDocumentEvent) Handles swfEDrawingView.OnFinishedLoadingDocument
        Dim stFile As String = swfEDrawingView.FileName

        '~~> On retabli le curseur perso de RalreTia
        swfEDrawingView.Cursor = System.Windows.Forms.Cursors.Arrow

        ' The extension is upper-cased, so "part.eprt" and "PART.EPRT" both match. Only these
        ' three extensions call DefineEdrawingList, which receives the list combo, the file and
        ' the viewer.
        Select Case Path.GetExtension(stFile).ToUpper
            Case ".EPRT", ".EASM", ".EDRW"
                DefineEdrawingList(swfcbListEDrawing, stFile, swfEDrawingView)
        End Select

    End Sub

    ''' <summary>
    ''' Enter commits a typed address: the selection-changed handler runs first with empty
    ''' arguments, then the text is recorded in the address list.
    ''' </summary>
    Private Sub swfcbAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles swfcbAddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            swfcbAddress_SelectedIndexChanged(Nothing, Nothing)
            AddFileToList(swfcbAddress, swfcbAddress.Text)
        End If
    End Sub

    ''' <summary>
    ''' The second column of a reference row holds a file path. A path that is no longer on disk is
    ''' ignored; otherwise it becomes the current address and is added to the address list.
    ''' </summary>
    Private Sub swflvReferences_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflvReferences.DoubleClick
        Dim lvi As ListViewItem = swflvReferences.SelectedItems.Item(0)
        If Not lvi Is Nothing Then
            Dim stChemin As String = lvi.SubItems(1).Text
            If Not File.Exists(stChemin) Then
                Exit Sub
            Else
                swfcbAddress.Text = stChemin
                AddFileToList(swfcbAddress, stChemin)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the references list, applied to the where-used list.
    ''' </summary>
    Private Sub swflvWhereUsed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflvWhereUsed.DoubleClick
        Dim lvi As ListViewItem = swflvWhereUsed.SelectedItems.Item(0)
        If Not lvi Is Nothing Then
            Dim stChemin As String = lvi.SubItems(1).Text
            If Not File.Exists(stChemin) Then
                Exit Sub
            Else
                swfcbAddress.Text = stChemin
                AddFileToList(swfcbAddress, stChemin)
            End If
        End If
    End Sub

#End Region

#Region "Evenements des boutons Wallpaper"
    Private Sub swfpbMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub swfpbMinimize_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub swfpbMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


#End Region

#Region "Dimension automatique"
    ''' <summary>
    ''' Spreads the footer logos as the form grows. The width beyond the minimum is cut into fifths,
    ''' and each logo moves right by one to four fifths according to its slot. For a width of 1000
    ''' with a minimum of 800, Decal is 40, so the libraries logo sits at 148 + 80 = 228 and the
    ''' store logo at 420 + 160 = 580.
    ''' </summary>
    Private Sub swffMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Decal As Long

        ' CLng rounds the quotient to the nearest whole number, so an extra width of 203 gives
        ' 40.6, which becomes 41.
        Decal = CLng((Me.Width - Me.MinimumSize.Width) / 5)
        swfpbLogoSend.Left = CInt(8 + Decal)
        swflSendTo.Left = CInt(38 + Decal)
        swfpbLogoMyCADlibrairies.Left = CInt(148 + (Decal * 2))
        swfpbLogoRalreTiaPlace.Left = CInt(292 + (Decal * 3))
        swfpbLogoMyCADstore.Left = CInt(420 + (Decal * 4))

        swfpbLogoSolidWorks.Left = CInt(4 + Decal)
        swfpbLogoTalsaro.Left = CInt(424 + (Decal * 4))
    End Sub

#End Region

#Region "Clique sur le logo MyCADservices (Boite à gants)"
    ''' <summary>
    ''' Hovering swaps in one picture and leaving restores the other. Each swap reloads the file
    ''' from stFolderPictures, and Image.FromFile throws if that file is missing.
    ''' </summary>
    Private Sub swfpbLogoSend_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoSend.MouseHover
        swfpbLogoSend.Image = Image.FromFile(Path.Combine(stFolderPictures, "Envoyer.bmp"))
    End Sub

    Private Sub swfpbLogoSend_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoSend.MouseLeave
        swfpbLogoSend.Image = Image.FromFile(Path.Combine(stFolderPictures, "Envoyer 2.gif"))
    End Sub

    ''' <summary>
    ''' The caption next to the send logo drives the same logo image, so hovering either control
    ''' highlights the logo.
    ''' </summary>
    Private Sub swflSendTo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflSendTo.MouseHover
        swfpbLogoSend.Image = Image.FromFile(Path.Combine(stFolderPictures, "Envoyer.bmp"))
    End Sub

    Private Sub swflSendTo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflSendTo.MouseLeave
        swfpbLogoSend.Image = Image.FromFile(Path.Combine(stFolderPictures, "Envoyer 2.gif"))
    End Sub
#End Region

#Region "Clique sur le logo MyCADlibrairies"
    ''' <summary>
    ''' Same hover and leave image swap, applied to the libraries logo.
    ''' </summary>
    Private Sub swfpbLogoMyCADlibrairies_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADlibrairies.MouseHover
        swfpbLogoMyCADlibrairies.Image = Image.FromFile(Path.Combine(stFolderPictures, "mycadlibraries.fr.bmp"))
    End Sub

    Private Sub swfpbLogoMyCADlibrairies_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADlibrairies.MouseLeave
        swfpbLogoMyCADlibrairies.Image = Image.FromFile(Path.Combine(stFolderPictures, "mycadlibrairies_fr 2.gif"))
    End Sub
#End Region

#Region "Clique sur le logo RalreTiaPlace"
    Private Sub swfpbLogoRalreTiaPlace_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoRalreTiaPlace.MouseHover
        swfpbLogoRalreTiaPlace.Image = Image.FromFile(Path.Combine(stFolderPictures, "ralretiaPlace.fr.bmp"))
    End Sub

    Private Sub swfpbLogoRalreTiaPlace_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoRalreTiaPlace.MouseLeave
        swfpbLogoRalreTiaPlace.Image = Image.FromFile(Path.Combine(stFolderPictures, "ralretiaPlace_fr 2.gif"))
    End Sub
#End Region

#Region "Clique sur le logo RalreTiaStore"
    Private Sub swfpbLogoMyCADstore_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADstore.MouseHover
        swfpbLogoMyCADstore.Image = Image.FromFile(Path.Combine(stFolderPictures, "mycadstore.fr.bmp"))
    End Sub

    Private Sub swfpbLogoMyCADstore_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADstore.MouseLeave
        swfpbLogoMyCADstore.Image = Image.FromFile(Path.Combine(stFolderPictures, "mycadstore_fr 2.gif"))
    End Sub
#End Region

#Region "Clique sur le logo MyCADservices"

    ''' <summary>
    ''' Chooses the French or the international address from stLangue. The comparison is
    ''' upper-cased, so "fr" and "Fr" both pick the French one. The address goes to CommandeExecute
    ''' with "IEXPLORE" as the first argument and False as the third.
    ''' </summary>
    Private Sub swfpbLogoMyCADservices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADservices.Click
        If stLangue.ToUpper = "FR" Then
            CommandeExecute("IEXPLORE", "http://fr.portal-one.example", False)
        Else
            CommandeExecute("IEXPLORE", "http://www.portal-one.example", False)
        End If

    End Sub
#End Region

#Region "Clique sur le logo Envoyer"
    ''' <summary>
    ''' Builds a share request by appending sourceName and sourceUrl query parameters to a fixed
    ''' page address, then passes the whole string to CommandeExecute.
    ''' </summary>
    Private Sub swfpbLogoSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoSend.Click
        Dim appname As String = "Viewer RalreTia"
        Dim appurl As String = "http://fr.portal-one.example/ralretia/portal/action/WebdriveActionEvent/oid/01f-00002p-000/fname/ViewerRalreTia"
        CommandeExecute("IEXPLORE", "http://fr.portal-one.example/ralretia/portal/app/mycadservices/template/SendToAFriend?" & "sourceName=" & appname & "&sourceUrl=" & appurl, False)

    End Sub

    ''' <summary>
    ''' Clicking the caption does the same as clicking the send logo.
    ''' </summary>
    Private Sub swflSendTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swflSendTo.Click
        Dim appname As String = "Viewer RalreTia"
        Dim appurl As String = "http://fr.portal-one.example/ralretia/portal/action/WebdriveActionEvent/oid/01f-00002p-000/fname/ViewerRalreTia"
        CommandeExecute("IEXPLORE", "http://fr.portal-one.example/ralretia/portal/app/mycadservices/template/SendToAFriend?" & "sourceName=" & appname & "&sourceUrl=" & appurl, False)
    End Sub
#End Region

#Region "Clique sur le logo MyCADlibrairies"
    ''' <summary>
    ''' Same language choice as the services logo, for the libraries site.
    ''' </summary>
    Private Sub swfpbLogoMyCADlibrairies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADlibrairies.Click
        If stLangue.ToUpper = "FR" Then
            CommandeExecute("IEXPLORE", "http://fr.catalog-one.example", False)
        Else
            CommandeExecute("IEXPLORE", "http://www.catalog-one.example", False)
        End If
    End Sub
#End Region

#Region "Clique sur le logo RalreTiaPlace"
    Private Sub swfpbLogoRalreTiaPlace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoRalreTiaPlace.Click
        If stLangue.ToUpper = "FR" Then
            CommandeExecute("IEXPLORE", "http://fr.exchange-one.example", False)
        Else
            CommandeExecute("IEXPLORE", "http://www.exchange-one.example", False)
        End If
    End Sub
#End Region

#Region "Clique sur le logo MyCADstore"
    Private Sub swfpbLogoMyCADstore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADstore.Click
        If stLangue.ToUpper = "FR" Then
            CommandeExecute("IEXPLORE", "http://fr.shop-one.example", False)
        Else
            CommandeExecute("IEXPLORE", "http://www.shop-one.example", False)
        End If
    End Sub
#End Region

#Region "Clique sur le logo Talsaro"
    ''' <summary>
    ''' Fixed address with no language choice.
    ''' </summary>
    Private Sub swfpbLogoTalsaro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoTalsaro.Click
        CommandeExecute("IEXPLORE", "http://www.vendor-one.example/", False)
    End Sub
#End Region

#Region "Clique sur le logo SolidWorks"
    Private Sub swfpbLogoSolidWorks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoSolidWorks.Click
        CommandeExecute("IEXPLORE", "http://www.vendor-one.example/fr/gamme_solidworks.asp?mnu=12", False)
    End Sub

    ''' <summary>
    ''' For this logo the "2" picture is shown on hover and the plain one on leave, the reverse of
    ''' the send logo's file naming.
    ''' </summary>
    Private Sub swfpbLogoSolidWorks_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoSolidWorks.MouseHover
        swfpbLogoSolidWorks.Image = Image.FromFile(Path.Combine(stFolderPictures, "SolidWorks 2.gif"))
    End Sub

    Private Sub swfpbLogoSolidWorks_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoSolidWorks.MouseLeave
        swfpbLogoSolidWorks.Image = Image.FromFile(Path.Combine(stFolderPictures, "SolidWorks.gif"))
    End Sub
#End Region

#Region "Clique sur le logo Talsaro"
    Private Sub swfpbLogoTalsaro_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoTalsaro.MouseHover
        swfpbLogoTalsaro.Image = Image.FromFile(Path.Combine(stFolderPictures, "Talsaro 2.gif"))
    End Sub

    Private Sub swfpbLogoTalsaro_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoTalsaro.MouseLeave
        swfpbLogoTalsaro.Image = Image.FromFile(Path.Combine(stFolderPictures, "Talsaro.gif"))
    End Sub
#End Region

#Region "Clique sur le logo MyCADservices"
    Private Sub swfpbLogoMyCADservices_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADservices.MouseHover
        swfpbLogoMyCADservices.Image = Image.FromFile(Path.Combine(stFolderPictures, "MyCADservices.fr.gif"))
    End Sub

    Private Sub swfpbLogoMyCADservices_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbLogoMyCADservices.MouseLeave
        swfpbLogoMyCADservices.Image = Image.FromFile(Path.Combine(stFolderPictures, "MyCADservices.fr 3.gif"))
    End Sub

#End Region

#Region "Clique sur le logo eDrawings"
    Private Sub swfpbeDrawings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbeDrawings.Click
        CommandeExecute("IEXPLORE", "http://www.solidworks.com/pages/products/edrawings/viewer.html", False)
    End Sub

#End Region

#Region "Clique sur le bouton Avant"
    ''' <summary>
    ''' Previous button images come from swfilIcones: index 0 on hover, 2 at rest and 3 while
    ''' pressed. Hover and leave change the image only while the button is enabled; otherwise it
    ''' keeps whatever image it had.
    ''' </summary>
    Private Sub swfpbPrevious_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbPrevious.MouseEnter
        If swfpbPrevious.Enabled Then swfpbPrevious.Image = swfilIcones.Images(0)
    End Sub

    Private Sub swfpbPrevious_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbPrevious.MouseLeave
        If swfpbPrevious.Enabled Then swfpbPrevious.Image = swfilIcones.Images(2)
    End Sub
    Private Sub swfpbPrevious_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbPrevious.MouseDown
        swfpbPrevious.Image = swfilIcones.Images(3)
    End Sub
    Private Sub swfpbPrevious_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbPrevious.MouseUp
        ' Releasing the mouse restores the hover image by reusing the MouseEnter handler, as if
        ' the pointer had just entered.
        Call swfpbPrevious_MouseEnter(sender, e)
    End Sub
#End Region

#Region "Clique sur le bouton Suivant"
    ''' <summary>
    ''' Next button uses index 4 on hover, 6 at rest and 7 when pressed, following the same pattern
    ''' as the previous button.
    ''' </summary>
    Private Sub swfpbNext_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbNext.MouseEnter
        If swfpbNext.Enabled Then swfpbNext.Image = swfilIcones.Images(4)
    End Sub

    Private Sub swfpbNext_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbNext.MouseLeave
        If swfpbNext.Enabled Then swfpbNext.Image = swfilIcones.Images(6)
    End Sub
    Private Sub swfpbNext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbNext.MouseDown
        swfpbNext.Image = swfilIcones.Images(7)
    End Sub
    Private Sub swfpbNext_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbNext.MouseUp
        Call swfpbNext_MouseEnter(sender, e)
    End Sub
#End Region

#Region "Clique sur le bouton Open"
    ''' <summary>
    ''' Open button uses index 8 on hover, 9 at rest and 10 when pressed, with no enabled check.
    ''' </summary>
    Private Sub swfpbOpen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbOpen.MouseEnter
        swfpbOpen.Image = swfilIcones.Images(8)
    End Sub

    Private Sub swfpbOpen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbOpen.MouseLeave
        swfpbOpen.Image = swfilIcones.Images(9)
    End Sub
    Private Sub swfpbOpen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbOpen.MouseDown
        swfpbOpen.Image = swfilIcones.Images(10)
    End Sub
    Private Sub swfpbOpen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbOpen.MouseUp
        ' Unlike previous and next, releasing returns to the resting image (9) rather than the
        ' hover one.
        Call swfpbOpen_MouseLeave(sender, e)
    End Sub
#End Region

#Region "Déplacement du contrôle Tools Like"
    ''' <summary>
    ''' Records where the left button grabbed the bar by adding the bar's Left and Top to the mouse
    ''' position inside the bar. MouseMove relies on these offsets.
    ''' </summary>
    Private Sub swfpbBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbBar.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            inPosX = e.X + swfpbBar.Left
            inPosY = e.Y + swfpbBar.Top
        End If
    End Sub

    ''' <summary>
    ''' While the left button is held, the form is placed so the grab point stays under the pointer.
    ''' MousePosition is in screen coordinates, so subtracting the stored offset gives the new Left
    ''' and Top. With an offset of (50, 10) and the pointer at (700, 300), the form moves to (650,
    ''' 290).
    ''' </summary>
    Private Sub swfpbBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbBar.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.Hand
            Me.Left = MousePosition.X - inPosX
            Me.Top = MousePosition.Y - inPosY
        End If
    End Sub

    Private Sub swfpbBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbBar.MouseUp
        ' Resets the hand cursor that was set while dragging.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Edition des données personalisées"
    ''' <summary>
    ''' Cut is copy followed by delete. Copying first puts the selected rows on the clipboard before
    ''' the suppress handler acts on them.
    ''' </summary>
    Private Sub miPropertiesCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPropertiesCut.Click

        miPropertiesCopy_Click(Nothing, Nothing)
        swfbPropertySuppress_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Puts the selected property rows on the clipboard as text. Nothing is copied when the address
    ''' is not an existing file or no row is selected.
    ''' </summary>
    Private Sub miPropertiesCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPropertiesCopy.Click

        Dim stPath As String = swfcbAddress.Text
        If Not File.Exists(stPath) Then Exit Sub

        '~~> Declaration des variables pour recuperer les properties 
        Dim lvi As ListViewItem
        Dim stPropertyName As String
        Dim stPropertyDisplay As String
        Dim stPropertyType As String

        Dim stLigne As String = ""
        If swflvProperties.SelectedItems.Count = 0 Then Exit Sub
        For Each lvi In swflvProperties.SelectedItems
            stPropertyName = lvi.Text
            stPropertyDisplay = lvi.SubItems(1).Text
            stPropertyType = lvi.SubItems(2).Text
            ' Each row becomes name, display value and type joined by tabs and ended by CR LF. For
            ' example, rows ("Mass", "12", "Text") and ("Ref", "A1", "Text") give
            ' "Mass<tab>12<tab>Text<CR LF>Ref<tab>A1<tab>Text<CR LF>", the format that
            ' miPropertiesPaste_Click parses.
            stLigne &= stPropertyName & vbTab & stPropertyDisplay & vbTab & stPropertyType & vbCrLf
        Next
        Clipboard.SetDataObject(stLigne)

    End Sub

    ''' <summary>
    ''' Adds properties from clipboard text in the copy format either to the document or to the
    ''' configuration named in swfcbListConfigurations, then saves and closes the document.
    ''' </summary>
    Private Sub miPropertiesPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPropertiesPaste.Click

        Dim stPath As String = swfcbAddress.Text
        If Not File.Exists(stPath) Then Exit Sub

        Dim iData As IDataObject = Clipboard.GetDataObject
        Dim iSwConfig As SwDocumentMgr.SwDMConfiguration5 = Nothing
        ' Every exit after the document is obtained calls CloseDoc first, so the document is not
        ' left open when the clipboard or the configuration cannot be used.
        Dim iSwDoc As SwDocumentMgr.SwDMDocument8 = GetDocument(stPath, False)
        If iSwDoc Is Nothing Then Exit Sub

        Dim stPropertyName As String = ""
        Dim stPropertyType As String = ""


        '~~> On verifie que le presse papier contient un texte
        If Not iData.GetDataPresent("System.String", True) Then iSwDoc.CloseDoc() : Exit Sub
        Dim stClipBoard As String = iData.GetData("System.String", True)

        Dim st() As String = Split(stClipBoard, vbCrLf)

        '~~> On verifie si c'est une configuration
        If Not swfcbListConfigurations.Text = Traduction("msg45") Then
            iSwConfig = iSwDoc.ConfigurationManager.GetConfigurationByName(swfcbListConfigurations.Text)
            If iSwConfig Is Nothing Then iSwDoc.CloseDoc() : Exit Sub
        End If

        Dim stPropertyDisplay As String

        Dim bStatut As Boolean

        ' Because the copied text ends with CR LF, Split yields a final empty entry, and the
        ' field-count test below skips it.
        For Each stLigne As String In st

            ' Only lines with at least three tab-separated fields are parsed and added.
            If Split(stLigne, vbTab).Length > 2 Then

                ' The first field is the property name and the third field is passed as the last
                ' argument of AddCustomProperty. Each property is added with the text type,
                ' whatever the type column held.
                stPropertyName = Split(stLigne, vbTab)(0)
                stPropertyDisplay = Split(stLigne, vbTab)(1)
                stPropertyType = Split(stLigne, vbTab)(2)

                ' iSwConfig stays Nothing in the document case, which sends the add to iSwDoc
                ' instead.
                If Not iSwConfig Is Nothing Then
                    bStatut = iSwConfig.AddCustomProperty(stPropertyName, SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoText, stPropertyType)
                Else
                    bStatut = iSwDoc.AddCustomProperty(stPropertyName, SwDocumentMgr.SwDmCustomInfoType.swDmCustomInfoText, stPropertyType)
                End If

            End If

        Next

        ' Saves before closing so the added properties are written to the file.
        iSwDoc.Save()
        iSwDoc.CloseDoc()

        ' Re-runs the configuration selection handler with empty arguments after the file has been
        ' updated.
        Call swfcbListConfigurations_SelectedIndexChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the property list. Delete or Clear removes rows. With Ctrl held, A
    ''' selects every row, C copies, V pastes and X cuts, each by calling the matching handler with
    ''' empty arguments.
    ''' </summary>
    Private Sub swflvProperties_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles swflvProperties.KeyDown

        Dim lvi As ListViewItem

        Select Case e.KeyCode
            Case Keys.Delete, Keys.Clear
                swfbPropertySuppress_Click(Nothing, Nothing)

            Case Keys.A
                If e.Control Then
                    For Each lvi In swflvProperties.Items
                        lvi.Selected = True
                    Next
                End If

            Case Keys.C
                If e.Control Then miPropertiesCopy_Click(Nothing, Nothing)

            Case Keys.V
                If e.Control Then miPropertiesPaste_Click(Nothing, Nothing)

            Case Keys.X
                If e.Control Then miPropertiesCut_Click(Nothing, Nothing)


        End Select

    End Sub
#End Region

#Region "Boutons droit sur la barre Tools Like"

    ''' <summary>
    ''' Highlights the zone of the right-hand bar image under the pointer. NewPosX is the pointer's
    ''' offset into the bar, found by subtracting the bar and form positions from the screen
    ''' position. The zones 5–35, 35–60, 60–92 and 92–132 show the pin, minimise, maximise and close
    ''' images, with an unpinned set and a pinned (TopMost) set.
    ''' </summary>
    Private Sub swfpbBarRight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles swfpbBarRight.MouseMove
        Dim NewPosX As Long = Cursor.Position.X - swfpbBarRight.Left - Me.Left

        If Not Me.TopMost Then
            '~~> Mode Punaise desactivee
            Select Case NewPosX
                ' Select Case takes the first matching range, so a boundary value such as 35
                ' belongs to the lower zone.
                Case 5 To 35
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop Punaise.bmp"))
                Case 35 To 60
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop min.bmp"))
                Case 60 To 92
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop max.bmp"))
                Case 92 To 132
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop Ferme.bmp"))
                Case Else
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop inactif.bmp"))
            End Select

        Else
            ' The pinned state uses the "Top" image set with the same zones.
            Select Case NewPosX
                Case 5 To 35
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils Top Punaise.bmp"))
                Case 35 To 60
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils Top min.bmp"))
                Case 60 To 92
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils Top max.bmp"))
                Case 92 To 132
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils Top Ferme.bmp"))
                Case Else
                    swfpbBarRight.Image = Image.FromFile(Path.Combine(stFolderPictures, "Outils Top inactif.bmp"))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Acts on the zone under the pointer, using the same offset as MouseMove. For a form at x 100
    ''' and the bar at 600, a pointer at 720 gives 20, the pin zone, which toggles TopMost. An
    ''' offset of 40 minimises, 80 switches between normal and maximised, and 100 closes.
    ''' </summary>
    Private Sub swfpbBarRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbBarRight.Click
        Dim NewPosX As Long = Cursor.Position.X - swfpbBarRight.Left - Me.Left

        Select Case NewPosX
            Case 5 To 35
                If Not Me.TopMost Then
                    Me.TopMost = True
                Else
                    Me.TopMost = False
                End If
            Case 35 To 60
                Me.WindowState = FormWindowState.Minimized
            Case 60 To 92
                If Me.WindowState = FormWindowState.Normal Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    Me.WindowState = FormWindowState.Normal
                End If
            Case 92 To 132
                ' After Close, the End statement that follows stops the whole program at once.
                Me.Close()
                End
            Case Else
                swfpbBarRight.Image = System.Drawing.Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop inactif.bmp"))
        End Select
    End Sub

    ''' <summary>
    ''' On leave, the resting image matches the current pin state.
    ''' </summary>
    Private Sub swfpbBarRight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbBarRight.MouseLeave
        If Not Me.TopMost Then
            swfpbBarRight.Image = System.Drawing.Image.FromFile(Path.Combine(stFolderPictures, "Outils noTop inactif.bmp"))
        Else
            swfpbBarRight.Image = System.Drawing.Image.FromFile(Path.Combine(stFolderPictures, "Outils Top inactif.bmp"))
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the drag bar toggles between normal and maximised.
    ''' </summary>
    Private Sub swfpbBar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbBar.DoubleClick
        If Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens a file dialog that starts in the folder of the current address. The chosen file is
    ''' added to the address list, then the selection-changed handler runs.
    ''' </summary>
    Private Sub swfpbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbOpen.Click
        Dim stFile As String
        Dim stPath As String = swfcbAddress.Text

        ' Only text containing a backslash is treated as a path, and its parent folder becomes the
        ' start folder; for "C:\Work\a.prt" that is "C:\Work".
        If InStr(stPath, "\", CompareMethod.Text) > 0 Then
            stPath = Directory.GetParent(stPath).FullName
        End If

        ' The start folder is set only when it exists; otherwise InitialDirectory is left as it
        ' was.
        If Directory.Exists(stPath) Then
            swfofdFile.InitialDirectory = stPath
        End If

        ' The filter string comes from translation key msg39, and the first filter is preselected.
        swfofdFile.Filter = Traduction("msg39")
        swfofdFile.FilterIndex = 1
        swfofdFile.Multiselect = False
        swfofdFile.CheckFileExists = True
        swfofdFile.ShowDialog()

        stFile = swfofdFile.FileName
        ' The file is accepted whenever FileName names an existing file.
        If File.Exists(stFile) Then
            AddFileToList(swfcbAddress, stFile)
            swfcbAddress_SelectedIndexChanged(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Steps to the previous file by asking GetNextFile for direction -1 from the current address.
    ''' A result that is not on disk leaves the view unchanged.
    ''' </summary>
    Private Sub swfpbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles swfpbPrevious.Click
        Dim stFileName As String
        Dim inMaxFiles As Integer
        Dim inCurrentPosInTheList As Integer

        stFileName = GetNextFile(swfcbAddress.Text, -1, inCurrentPosInTheList, inMaxFiles)

        If File.Exists(stFileName) Then
            AddFileToList(swfcbAddress, stFileName)
            swfcbAddress_SelectedIndexChanged(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Same as the previous button, with direction +1.
    ''' </summary>
    Private Sub swfpbNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbNext.Click
        Dim stFileName As String
        Dim inMaxFiles As Integer
        Dim inCurrentPosInTheList As Integer

        stFileName = GetNextFile(swfcbAddress.Text, 1, inCurrentPosInTheList, inMaxFiles)

        If File.Exists(stFileName) Then
            AddFileToList(swfcbAddress, stFileName)
            swfcbAddress_SelectedIndexChanged(Nothing, Nothing)
        End If

    End Sub
End Class
