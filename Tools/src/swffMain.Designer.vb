Partial Class swffMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        System.Windows.Forms.Application.EnableVisualStyles()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents swfilIcones As System.Windows.Forms.ImageList
    Friend WithEvents swfpIn As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents swftcTabs As System.Windows.Forms.TabControl
    Friend WithEvents tpViewer As System.Windows.Forms.TabPage
    Friend WithEvents swfpbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents tpEdrawing As System.Windows.Forms.TabPage
    Friend WithEvents tpProperties As System.Windows.Forms.TabPage
    Friend WithEvents swflvProperties As System.Windows.Forms.ListView
    Friend WithEvents tpWhereUsed As System.Windows.Forms.TabPage
    Friend WithEvents tpSolidWorks As System.Windows.Forms.TabPage
    Friend WithEvents swflvInfoSW As System.Windows.Forms.ListView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents swftvInfosSW As System.Windows.Forms.TreeView
    Friend WithEvents chNames As System.Windows.Forms.ColumnHeader
    Friend WithEvents chTypes As System.Windows.Forms.ColumnHeader
    Friend WithEvents chValues As System.Windows.Forms.ColumnHeader
    Friend WithEvents chEvaluateValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents swfpb4 As System.Windows.Forms.PictureBox
    Friend WithEvents swfgbReferences1 As System.Windows.Forms.GroupBox
    Friend WithEvents swfgbReferences2 As System.Windows.Forms.GroupBox
    Friend WithEvents swflvWhereUsed As System.Windows.Forms.ListView
    Friend WithEvents swfbPropertySuppress As System.Windows.Forms.Button
    Friend WithEvents swfbPropertyAdd As System.Windows.Forms.Button
    Friend WithEvents swfbPropertyModify As System.Windows.Forms.Button
    Friend WithEvents swfbPathReferences As System.Windows.Forms.Button
    Friend WithEvents swfbShearch As System.Windows.Forms.Button
    Friend WithEvents swftbPathReferences As System.Windows.Forms.TextBox
    Friend WithEvents swfSReferences As System.Windows.Forms.Splitter
    Friend WithEvents swfofdFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents swfpEDWTools As System.Windows.Forms.Panel
    Friend WithEvents swfpbEDWMass As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWSelect As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWZoomFit As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWPrint As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWSave As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWStop As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbEDWAnimate As System.Windows.Forms.PictureBox
    Friend WithEvents swfcbListBitMap As System.Windows.Forms.ComboBox
    Friend WithEvents swfcbListEDrawing As System.Windows.Forms.ComboBox
    Friend WithEvents swfcbListConfigurations As System.Windows.Forms.ComboBox
    Friend WithEvents swflListBitMap As System.Windows.Forms.Label
    Friend WithEvents swflListEDrawing As System.Windows.Forms.Label
    Friend WithEvents swflvReferences As System.Windows.Forms.ListView
    Friend WithEvents chUsedType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUsedPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRefExterneType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRefExternePath As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRefExterneState As System.Windows.Forms.ColumnHeader
    Friend WithEvents chUsedState As System.Windows.Forms.ColumnHeader
    Friend WithEvents swffbFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents swfToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents swfpbDown As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbRight As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLeft As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbDownRight As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoMyCADlibrairies As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoRalreTiaPlace As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoMyCADstore As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoTalsaro As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoSolidWorks As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoSend As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbLogoMyCADservices As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbDownLeft As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbBar As System.Windows.Forms.PictureBox
    Friend WithEvents swfcmMenuProperties As System.Windows.Forms.ContextMenu
    Friend WithEvents miPropertiesCut As System.Windows.Forms.MenuItem
    Friend WithEvents miPropertiesCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPropertiesPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miPropertiesSep As System.Windows.Forms.MenuItem
    Friend WithEvents swfpbBarLeft As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbBarRight As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents swflVersion As System.Windows.Forms.Label
    Friend WithEvents swflSendTo As System.Windows.Forms.Label
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents swftbAbout As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents swfpbeDrawings As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbPrevious As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbNext As System.Windows.Forms.PictureBox
    Friend WithEvents swfpbOpen As System.Windows.Forms.PictureBox
    Friend WithEvents swflInfos As System.Windows.Forms.Label
    Friend WithEvents swfcbAddress As System.Windows.Forms.ComboBox
    Friend WithEvents swfilIcones16x16 As System.Windows.Forms.ImageList
    Friend WithEvents swfEDrawingView As AxEModelView.AxEModelViewControl
End Class
