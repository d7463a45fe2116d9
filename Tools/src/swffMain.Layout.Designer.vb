Partial Public Class swffMain
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(swffMain))
        Me.swfilIcones = New System.Windows.Forms.ImageList(Me.components)
        Me.swfpbLogoMyCADservices = New System.Windows.Forms.PictureBox
        Me.swfpIn = New System.Windows.Forms.Panel
        Me.swfpbNext = New System.Windows.Forms.PictureBox
        Me.swfpbPrevious = New System.Windows.Forms.PictureBox
        Me.swfpbOpen = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.swfcbAddress = New System.Windows.Forms.ComboBox
        Me.swflInfos = New System.Windows.Forms.Label
        Me.swftcTabs = New System.Windows.Forms.TabControl
        Me.tpViewer = New System.Windows.Forms.TabPage
        Me.swflListBitMap = New System.Windows.Forms.Label
        Me.swfcbListBitMap = New System.Windows.Forms.ComboBox
        Me.swfpbPreview = New System.Windows.Forms.PictureBox
        Me.tpEdrawing = New System.Windows.Forms.TabPage
        Me.swfEDrawingView = New AxEModelView.AxEModelViewControl
        Me.swfpEDWTools = New System.Windows.Forms.Panel
        Me.swfpbEDWStop = New System.Windows.Forms.PictureBox
        Me.swfpbEDWMass = New System.Windows.Forms.PictureBox
        Me.swfpbEDWSelect = New System.Windows.Forms.PictureBox
        Me.swfpbEDWZoomFit = New System.Windows.Forms.PictureBox
        Me.swfpbEDWAnimate = New System.Windows.Forms.PictureBox
        Me.swfpbEDWPrint = New System.Windows.Forms.PictureBox
        Me.swfpbEDWSave = New System.Windows.Forms.PictureBox
        Me.swflListEDrawing = New System.Windows.Forms.Label
        Me.swfcbListEDrawing = New System.Windows.Forms.ComboBox
        Me.tpProperties = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.swfcbListConfigurations = New System.Windows.Forms.ComboBox
        Me.swfbPropertySuppress = New System.Windows.Forms.Button
        Me.swfbPropertyAdd = New System.Windows.Forms.Button
        Me.swfbPropertyModify = New System.Windows.Forms.Button
        Me.swflvProperties = New System.Windows.Forms.ListView
        Me.chNames = New System.Windows.Forms.ColumnHeader
        Me.chTypes = New System.Windows.Forms.ColumnHeader
        Me.chValues = New System.Windows.Forms.ColumnHeader
        Me.chEvaluateValue = New System.Windows.Forms.ColumnHeader
        Me.swfcmMenuProperties = New System.Windows.Forms.ContextMenu
        Me.miPropertiesCut = New System.Windows.Forms.MenuItem
        Me.miPropertiesCopy = New System.Windows.Forms.MenuItem
        Me.miPropertiesSep = New System.Windows.Forms.MenuItem
        Me.miPropertiesPaste = New System.Windows.Forms.MenuItem
        Me.tpWhereUsed = New System.Windows.Forms.TabPage
        Me.swfgbReferences2 = New System.Windows.Forms.GroupBox
        Me.swftbPathReferences = New System.Windows.Forms.TextBox
        Me.swfbShearch = New System.Windows.Forms.Button
        Me.swfbPathReferences = New System.Windows.Forms.Button
        Me.swflvWhereUsed = New System.Windows.Forms.ListView
        Me.chUsedType = New System.Windows.Forms.ColumnHeader
        Me.chUsedPath = New System.Windows.Forms.ColumnHeader
        Me.chUsedState = New System.Windows.Forms.ColumnHeader
        Me.swfSReferences = New System.Windows.Forms.Splitter
        Me.swfgbReferences1 = New System.Windows.Forms.GroupBox
        Me.swflvReferences = New System.Windows.Forms.ListView
        Me.chRefExterneType = New System.Windows.Forms.ColumnHeader
        Me.chRefExternePath = New System.Windows.Forms.ColumnHeader
        Me.chRefExterneState = New System.Windows.Forms.ColumnHeader
        Me.tpSolidWorks = New System.Windows.Forms.TabPage
        Me.swflvInfoSW = New System.Windows.Forms.ListView
        Me.chName = New System.Windows.Forms.ColumnHeader
        Me.chValue = New System.Windows.Forms.ColumnHeader
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.swftvInfosSW = New System.Windows.Forms.TreeView
        Me.tpAbout = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.swfpbeDrawings = New System.Windows.Forms.PictureBox
        Me.swftbAbout = New System.Windows.Forms.Label
        Me.swfpb4 = New System.Windows.Forms.PictureBox
        Me.swfofdFile = New System.Windows.Forms.OpenFileDialog
        Me.swffbFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.swfToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.swfpbDown = New System.Windows.Forms.PictureBox
        Me.swfpbRight = New System.Windows.Forms.PictureBox
        Me.swfpbLeft = New System.Windows.Forms.PictureBox
        Me.swfpbDownRight = New System.Windows.Forms.PictureBox
        Me.swfpbDownLeft = New System.Windows.Forms.PictureBox
        Me.swfpbLogoMyCADlibrairies = New System.Windows.Forms.PictureBox
        Me.swfpbLogoRalreTiaPlace = New System.Windows.Forms.PictureBox
        Me.swfpbLogoMyCADstore = New System.Windows.Forms.PictureBox
        Me.swfpbLogoSend = New System.Windows.Forms.PictureBox
        Me.swfpbLogoTalsaro = New System.Windows.Forms.PictureBox
        Me.swfpbLogoSolidWorks = New System.Windows.Forms.PictureBox
        Me.swfpbBar = New System.Windows.Forms.PictureBox
        Me.swfpbBarLeft = New System.Windows.Forms.PictureBox
        Me.swfpbBarRight = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.swflVersion = New System.Windows.Forms.Label
        Me.swflSendTo = New System.Windows.Forms.Label
        Me.swfilIcones16x16 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.swfpbLogoMyCADservices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.swfpIn.SuspendLayout()
        CType(Me.swfpbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.swftcTabs.SuspendLayout()
        Me.tpViewer.SuspendLayout()
        CType(Me.swfpbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEdrawing.SuspendLayout()
        CType(Me.swfEDrawingView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.swfpEDWTools.SuspendLayout()
        CType(Me.swfpbEDWStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWMass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWZoomFit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWAnimate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbEDWSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpProperties.SuspendLayout()
        Me.tpWhereUsed.SuspendLayout()
        Me.swfgbReferences2.SuspendLayout()
        Me.swfgbReferences1.SuspendLayout()
        Me.tpSolidWorks.SuspendLayout()
        Me.tpAbout.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.swfpbeDrawings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbDownRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbDownLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoMyCADlibrairies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoRalreTiaPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoMyCADstore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoTalsaro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbLogoSolidWorks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbBarLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swfpbBarRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'swfilIcones
        '
        Me.swfilIcones.ImageStream = CType(resources.GetObject("swfilIcones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.swfilIcones.TransparentColor = System.Drawing.Color.Transparent
        Me.swfilIcones.Images.SetKeyName(0, "")
        Me.swfilIcones.Images.SetKeyName(1, "")
        Me.swfilIcones.Images.SetKeyName(2, "")
        Me.swfilIcones.Images.SetKeyName(3, "")
        Me.swfilIcones.Images.SetKeyName(4, "")
        Me.swfilIcones.Images.SetKeyName(5, "")
        Me.swfilIcones.Images.SetKeyName(6, "")
        Me.swfilIcones.Images.SetKeyName(7, "")
        Me.swfilIcones.Images.SetKeyName(8, "")
        Me.swfilIcones.Images.SetKeyName(9, "")
        Me.swfilIcones.Images.SetKeyName(10, "")
        '
        'swfpbLogoMyCADservices
        '
        Me.swfpbLogoMyCADservices.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.swfpbLogoMyCADservices.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoMyCADservices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoMyCADservices.Image = CType(resources.GetObject("swfpbLogoMyCADservices.Image"), System.Drawing.Image)
        Me.swfpbLogoMyCADservices.Location = New System.Drawing.Point(191, 48)
        Me.swfpbLogoMyCADservices.Name = "swfpbLogoMyCADservices"
        Me.swfpbLogoMyCADservices.Size = New System.Drawing.Size(300, 68)
        Me.swfpbLogoMyCADservices.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoMyCADservices.TabIndex = 15
        Me.swfpbLogoMyCADservices.TabStop = False
        '
        'swfpIn
        '
        Me.swfpIn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpIn.BackColor = System.Drawing.SystemColors.Control
        Me.swfpIn.Controls.Add(Me.swfpbNext)
        Me.swfpIn.Controls.Add(Me.swfpbPrevious)
        Me.swfpIn.Controls.Add(Me.swfpbOpen)
        Me.swfpIn.Controls.Add(Me.Label2)
        Me.swfpIn.Controls.Add(Me.swfcbAddress)
        Me.swfpIn.Controls.Add(Me.swflInfos)
        Me.swfpIn.Controls.Add(Me.swftcTabs)
        Me.swfpIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.swfpIn.Location = New System.Drawing.Point(10, 122)
        Me.swfpIn.Name = "swfpIn"
        Me.swfpIn.Size = New System.Drawing.Size(666, 439)
        Me.swfpIn.TabIndex = 16
        '
        'swfpbNext
        '
        Me.swfpbNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbNext.BackColor = System.Drawing.SystemColors.Control
        Me.swfpbNext.Enabled = False
        Me.swfpbNext.Image = CType(resources.GetObject("swfpbNext.Image"), System.Drawing.Image)
        Me.swfpbNext.Location = New System.Drawing.Point(578, 6)
        Me.swfpbNext.Name = "swfpbNext"
        Me.swfpbNext.Size = New System.Drawing.Size(42, 31)
        Me.swfpbNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbNext.TabIndex = 12
        Me.swfpbNext.TabStop = False
        '
        'swfpbPrevious
        '
        Me.swfpbPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.swfpbPrevious.Enabled = False
        Me.swfpbPrevious.Image = CType(resources.GetObject("swfpbPrevious.Image"), System.Drawing.Image)
        Me.swfpbPrevious.Location = New System.Drawing.Point(536, 6)
        Me.swfpbPrevious.Name = "swfpbPrevious"
        Me.swfpbPrevious.Size = New System.Drawing.Size(42, 31)
        Me.swfpbPrevious.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbPrevious.TabIndex = 11
        Me.swfpbPrevious.TabStop = False
        '
        'swfpbOpen
        '
        Me.swfpbOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbOpen.BackColor = System.Drawing.SystemColors.Control
        Me.swfpbOpen.Image = CType(resources.GetObject("swfpbOpen.Image"), System.Drawing.Image)
        Me.swfpbOpen.Location = New System.Drawing.Point(620, 6)
        Me.swfpbOpen.Name = "swfpbOpen"
        Me.swfpbOpen.Size = New System.Drawing.Size(42, 31)
        Me.swfpbOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbOpen.TabIndex = 13
        Me.swfpbOpen.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Adresse"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'swfcbAddress
        '
        Me.swfcbAddress.AllowDrop = True
        Me.swfcbAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfcbAddress.Location = New System.Drawing.Point(64, 10)
        Me.swfcbAddress.MaxDropDownItems = 10
        Me.swfcbAddress.Name = "swfcbAddress"
        Me.swfcbAddress.Size = New System.Drawing.Size(470, 21)
        Me.swfcbAddress.TabIndex = 6
        '
        'swflInfos
        '
        Me.swflInfos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swflInfos.BackColor = System.Drawing.Color.Transparent
        Me.swflInfos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swflInfos.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.swflInfos.Location = New System.Drawing.Point(566, 40)
        Me.swflInfos.Name = "swflInfos"
        Me.swflInfos.Size = New System.Drawing.Size(64, 13)
        Me.swflInfos.TabIndex = 14
        Me.swflInfos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'swftcTabs
        '
        Me.swftcTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swftcTabs.Controls.Add(Me.tpViewer)
        Me.swftcTabs.Controls.Add(Me.tpEdrawing)
        Me.swftcTabs.Controls.Add(Me.tpProperties)
        Me.swftcTabs.Controls.Add(Me.tpWhereUsed)
        Me.swftcTabs.Controls.Add(Me.tpSolidWorks)
        Me.swftcTabs.Controls.Add(Me.tpAbout)
        Me.swftcTabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.swftcTabs.ImageList = Me.swfilIcones16x16
        Me.swftcTabs.Location = New System.Drawing.Point(3, 40)
        Me.swftcTabs.Name = "swftcTabs"
        Me.swftcTabs.SelectedIndex = 0
        Me.swftcTabs.Size = New System.Drawing.Size(660, 393)
        Me.swftcTabs.TabIndex = 5
        '
        'tpViewer
        '
        Me.tpViewer.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tpViewer.Controls.Add(Me.swflListBitMap)
        Me.tpViewer.Controls.Add(Me.swfcbListBitMap)
        Me.tpViewer.Controls.Add(Me.swfpbPreview)
        Me.tpViewer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpViewer.ImageIndex = 0
        Me.tpViewer.Location = New System.Drawing.Point(4, 23)
        Me.tpViewer.Name = "tpViewer"
        Me.tpViewer.Size = New System.Drawing.Size(652, 366)
        Me.tpViewer.TabIndex = 5
        Me.tpViewer.Text = "Preview"
        '
        'swflListBitMap
        '
        Me.swflListBitMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swflListBitMap.BackColor = System.Drawing.Color.Transparent
        Me.swflListBitMap.Location = New System.Drawing.Point(-8, 339)
        Me.swflListBitMap.Name = "swflListBitMap"
        Me.swflListBitMap.Size = New System.Drawing.Size(88, 16)
        Me.swflListBitMap.TabIndex = 11
        Me.swflListBitMap.Text = "Liste aperçus"
        Me.swflListBitMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'swfcbListBitMap
        '
        Me.swfcbListBitMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swfcbListBitMap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.swfcbListBitMap.Location = New System.Drawing.Point(88, 338)
        Me.swfcbListBitMap.Name = "swfcbListBitMap"
        Me.swfcbListBitMap.Size = New System.Drawing.Size(160, 21)
        Me.swfcbListBitMap.TabIndex = 10
        '
        'swfpbPreview
        '
        Me.swfpbPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbPreview.BackColor = System.Drawing.Color.White
        Me.swfpbPreview.Location = New System.Drawing.Point(0, 0)
        Me.swfpbPreview.Name = "swfpbPreview"
        Me.swfpbPreview.Size = New System.Drawing.Size(652, 330)
        Me.swfpbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.swfpbPreview.TabIndex = 0
        Me.swfpbPreview.TabStop = False
        '
        'tpEdrawing
        '
        Me.tpEdrawing.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tpEdrawing.Controls.Add(Me.swfEDrawingView)
        Me.tpEdrawing.Controls.Add(Me.swfpEDWTools)
        Me.tpEdrawing.Controls.Add(Me.swflListEDrawing)
        Me.tpEdrawing.Controls.Add(Me.swfcbListEDrawing)
        Me.tpEdrawing.ImageIndex = 1
        Me.tpEdrawing.Location = New System.Drawing.Point(4, 23)
        Me.tpEdrawing.Name = "tpEdrawing"
        Me.tpEdrawing.Size = New System.Drawing.Size(652, 366)
        Me.tpEdrawing.TabIndex = 3
        Me.tpEdrawing.Text = "eDrawings"
        Me.tpEdrawing.Visible = False
        '
        'swfEDrawingView
        '
        Me.swfEDrawingView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfEDrawingView.Enabled = True
        Me.swfEDrawingView.Location = New System.Drawing.Point(0, 0)
        Me.swfEDrawingView.Name = "swfEDrawingView"
        Me.swfEDrawingView.OcxState = CType(resources.GetObject("swfEDrawingView.OcxState"), System.Windows.Forms.AxHost.State)
        Me.swfEDrawingView.Size = New System.Drawing.Size(652, 331)
        Me.swfEDrawingView.TabIndex = 59
        '
        'swfpEDWTools
        '
        Me.swfpEDWTools.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpEDWTools.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWStop)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWMass)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWSelect)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWZoomFit)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWAnimate)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWPrint)
        Me.swfpEDWTools.Controls.Add(Me.swfpbEDWSave)
        Me.swfpEDWTools.ForeColor = System.Drawing.Color.DarkGray
        Me.swfpEDWTools.Location = New System.Drawing.Point(443, 332)
        Me.swfpEDWTools.Name = "swfpEDWTools"
        Me.swfpEDWTools.Size = New System.Drawing.Size(200, 32)
        Me.swfpEDWTools.TabIndex = 23
        '
        'swfpbEDWStop
        '
        Me.swfpbEDWStop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWStop.Image = CType(resources.GetObject("swfpbEDWStop.Image"), System.Drawing.Image)
        Me.swfpbEDWStop.Location = New System.Drawing.Point(168, 4)
        Me.swfpbEDWStop.Name = "swfpbEDWStop"
        Me.swfpbEDWStop.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWStop.TabIndex = 29
        Me.swfpbEDWStop.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWStop, "Stop l'animation")
        '
        'swfpbEDWMass
        '
        Me.swfpbEDWMass.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWMass.Image = CType(resources.GetObject("swfpbEDWMass.Image"), System.Drawing.Image)
        Me.swfpbEDWMass.Location = New System.Drawing.Point(90, 4)
        Me.swfpbEDWMass.Name = "swfpbEDWMass"
        Me.swfpbEDWMass.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWMass.TabIndex = 28
        Me.swfpbEDWMass.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWMass, "Informations massive")
        '
        'swfpbEDWSelect
        '
        Me.swfpbEDWSelect.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWSelect.Image = CType(resources.GetObject("swfpbEDWSelect.Image"), System.Drawing.Image)
        Me.swfpbEDWSelect.Location = New System.Drawing.Point(64, 4)
        Me.swfpbEDWSelect.Name = "swfpbEDWSelect"
        Me.swfpbEDWSelect.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWSelect.TabIndex = 27
        Me.swfpbEDWSelect.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWSelect, "Mode selection")
        '
        'swfpbEDWZoomFit
        '
        Me.swfpbEDWZoomFit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWZoomFit.Image = CType(resources.GetObject("swfpbEDWZoomFit.Image"), System.Drawing.Image)
        Me.swfpbEDWZoomFit.Location = New System.Drawing.Point(116, 4)
        Me.swfpbEDWZoomFit.Name = "swfpbEDWZoomFit"
        Me.swfpbEDWZoomFit.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWZoomFit.TabIndex = 26
        Me.swfpbEDWZoomFit.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWZoomFit, "Zoom total")
        '
        'swfpbEDWAnimate
        '
        Me.swfpbEDWAnimate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWAnimate.Image = CType(resources.GetObject("swfpbEDWAnimate.Image"), System.Drawing.Image)
        Me.swfpbEDWAnimate.Location = New System.Drawing.Point(142, 4)
        Me.swfpbEDWAnimate.Name = "swfpbEDWAnimate"
        Me.swfpbEDWAnimate.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWAnimate.TabIndex = 25
        Me.swfpbEDWAnimate.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWAnimate, "Animation")
        '
        'swfpbEDWPrint
        '
        Me.swfpbEDWPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWPrint.Image = CType(resources.GetObject("swfpbEDWPrint.Image"), System.Drawing.Image)
        Me.swfpbEDWPrint.Location = New System.Drawing.Point(38, 4)
        Me.swfpbEDWPrint.Name = "swfpbEDWPrint"
        Me.swfpbEDWPrint.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWPrint.TabIndex = 24
        Me.swfpbEDWPrint.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWPrint, "Imprime le document")
        '
        'swfpbEDWSave
        '
        Me.swfpbEDWSave.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfpbEDWSave.Image = CType(resources.GetObject("swfpbEDWSave.Image"), System.Drawing.Image)
        Me.swfpbEDWSave.Location = New System.Drawing.Point(12, 4)
        Me.swfpbEDWSave.Name = "swfpbEDWSave"
        Me.swfpbEDWSave.Size = New System.Drawing.Size(24, 24)
        Me.swfpbEDWSave.TabIndex = 23
        Me.swfpbEDWSave.TabStop = False
        Me.swfToolTip.SetToolTip(Me.swfpbEDWSave, "Enregistre sous un format Edrawing d'export")
        '
        'swflListEDrawing
        '
        Me.swflListEDrawing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swflListEDrawing.BackColor = System.Drawing.Color.Transparent
        Me.swflListEDrawing.Location = New System.Drawing.Point(0, 339)
        Me.swflListEDrawing.Name = "swflListEDrawing"
        Me.swflListEDrawing.Size = New System.Drawing.Size(80, 16)
        Me.swflListEDrawing.TabIndex = 16
        Me.swflListEDrawing.Text = "Liste aperçus"
        Me.swflListEDrawing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'swfcbListEDrawing
        '
        Me.swfcbListEDrawing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swfcbListEDrawing.Location = New System.Drawing.Point(88, 338)
        Me.swfcbListEDrawing.Name = "swfcbListEDrawing"
        Me.swfcbListEDrawing.Size = New System.Drawing.Size(160, 21)
        Me.swfcbListEDrawing.TabIndex = 24
        '
        'tpProperties
        '
        Me.tpProperties.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tpProperties.Controls.Add(Me.Label4)
        Me.tpProperties.Controls.Add(Me.swfcbListConfigurations)
        Me.tpProperties.Controls.Add(Me.swfbPropertySuppress)
        Me.tpProperties.Controls.Add(Me.swfbPropertyAdd)
        Me.tpProperties.Controls.Add(Me.swfbPropertyModify)
        Me.tpProperties.Controls.Add(Me.swflvProperties)
        Me.tpProperties.ImageIndex = 2
        Me.tpProperties.Location = New System.Drawing.Point(4, 23)
        Me.tpProperties.Name = "tpProperties"
        Me.tpProperties.Size = New System.Drawing.Size(652, 366)
        Me.tpProperties.TabIndex = 0
        Me.tpProperties.Text = "Propriétés"
        Me.tpProperties.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(0, 339)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Configurations"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'swfcbListConfigurations
        '
        Me.swfcbListConfigurations.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swfcbListConfigurations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.swfcbListConfigurations.Location = New System.Drawing.Point(88, 338)
        Me.swfcbListConfigurations.Name = "swfcbListConfigurations"
        Me.swfcbListConfigurations.Size = New System.Drawing.Size(160, 21)
        Me.swfcbListConfigurations.TabIndex = 16
        '
        'swfbPropertySuppress
        '
        Me.swfbPropertySuppress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfbPropertySuppress.Enabled = False
        Me.swfbPropertySuppress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbPropertySuppress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.swfbPropertySuppress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.swfbPropertySuppress.Location = New System.Drawing.Point(572, 338)
        Me.swfbPropertySuppress.Name = "swfbPropertySuppress"
        Me.swfbPropertySuppress.Size = New System.Drawing.Size(64, 24)
        Me.swfbPropertySuppress.TabIndex = 15
        Me.swfbPropertySuppress.Text = "Supprimer"
        '
        'swfbPropertyAdd
        '
        Me.swfbPropertyAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfbPropertyAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbPropertyAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.swfbPropertyAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.swfbPropertyAdd.Location = New System.Drawing.Point(428, 338)
        Me.swfbPropertyAdd.Name = "swfbPropertyAdd"
        Me.swfbPropertyAdd.Size = New System.Drawing.Size(64, 24)
        Me.swfbPropertyAdd.TabIndex = 14
        Me.swfbPropertyAdd.Text = "Ajouter"
        '
        'swfbPropertyModify
        '
        Me.swfbPropertyModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfbPropertyModify.Enabled = False
        Me.swfbPropertyModify.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbPropertyModify.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.swfbPropertyModify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.swfbPropertyModify.Location = New System.Drawing.Point(500, 338)
        Me.swfbPropertyModify.Name = "swfbPropertyModify"
        Me.swfbPropertyModify.Size = New System.Drawing.Size(64, 24)
        Me.swfbPropertyModify.TabIndex = 13
        Me.swfbPropertyModify.Text = "Modifier"
        '
        'swflvProperties
        '
        Me.swflvProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swflvProperties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chNames, Me.chTypes, Me.chValues, Me.chEvaluateValue})
        Me.swflvProperties.ContextMenu = Me.swfcmMenuProperties
        Me.swflvProperties.FullRowSelect = True
        Me.swflvProperties.GridLines = True
        Me.swflvProperties.Location = New System.Drawing.Point(0, 0)
        Me.swflvProperties.Name = "swflvProperties"
        Me.swflvProperties.Size = New System.Drawing.Size(652, 330)
        Me.swflvProperties.TabIndex = 0
        Me.swflvProperties.UseCompatibleStateImageBehavior = False
        Me.swflvProperties.View = System.Windows.Forms.View.Details
        '
        'chNames
        '
        Me.chNames.Text = "Nom"
        Me.chNames.Width = 121
        '
        'chTypes
        '
        Me.chTypes.Text = "Type"
        Me.chTypes.Width = 102
        '
        'chValues
        '
        Me.chValues.Text = "Valeur"
        Me.chValues.Width = 172
        '
        'chEvaluateValue
        '
        Me.chEvaluateValue.Text = "Valeur évaluée"
        Me.chEvaluateValue.Width = 135
        '
        'swfcmMenuProperties
        '
        Me.swfcmMenuProperties.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miPropertiesCut, Me.miPropertiesCopy, Me.miPropertiesSep, Me.miPropertiesPaste})
        '
        'miPropertiesCut
        '
        Me.miPropertiesCut.Index = 0
        Me.miPropertiesCut.Text = "Couper"
        '
        'miPropertiesCopy
        '
        Me.miPropertiesCopy.Index = 1
        Me.miPropertiesCopy.Text = "Copier"
        '
        'miPropertiesSep
        '
        Me.miPropertiesSep.Index = 2
        Me.miPropertiesSep.Text = "-"
        '
        'miPropertiesPaste
        '
        Me.miPropertiesPaste.Index = 3
        Me.miPropertiesPaste.Text = "Coller"
        '
        'tpWhereUsed
        '
        Me.tpWhereUsed.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpWhereUsed.Controls.Add(Me.swfgbReferences2)
        Me.tpWhereUsed.Controls.Add(Me.swfSReferences)
        Me.tpWhereUsed.Controls.Add(Me.swfgbReferences1)
        Me.tpWhereUsed.ImageIndex = 3
        Me.tpWhereUsed.Location = New System.Drawing.Point(4, 23)
        Me.tpWhereUsed.Name = "tpWhereUsed"
        Me.tpWhereUsed.Size = New System.Drawing.Size(652, 366)
        Me.tpWhereUsed.TabIndex = 2
        Me.tpWhereUsed.Text = "Références"
        Me.tpWhereUsed.UseVisualStyleBackColor = True
        Me.tpWhereUsed.Visible = False
        '
        'swfgbReferences2
        '
        Me.swfgbReferences2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.swfgbReferences2.Controls.Add(Me.swftbPathReferences)
        Me.swfgbReferences2.Controls.Add(Me.swfbShearch)
        Me.swfgbReferences2.Controls.Add(Me.swfbPathReferences)
        Me.swfgbReferences2.Controls.Add(Me.swflvWhereUsed)
        Me.swfgbReferences2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.swfgbReferences2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfgbReferences2.Location = New System.Drawing.Point(0, 160)
        Me.swfgbReferences2.Name = "swfgbReferences2"
        Me.swfgbReferences2.Size = New System.Drawing.Size(652, 206)
        Me.swfgbReferences2.TabIndex = 4
        Me.swfgbReferences2.TabStop = False
        Me.swfgbReferences2.Text = "Référencé dans ..."
        '
        'swftbPathReferences
        '
        Me.swftbPathReferences.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swftbPathReferences.Location = New System.Drawing.Point(8, 179)
        Me.swftbPathReferences.MaxLength = 1024
        Me.swftbPathReferences.Name = "swftbPathReferences"
        Me.swftbPathReferences.Size = New System.Drawing.Size(476, 20)
        Me.swftbPathReferences.TabIndex = 6
        '
        'swfbShearch
        '
        Me.swfbShearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfbShearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbShearch.Location = New System.Drawing.Point(548, 179)
        Me.swfbShearch.Name = "swfbShearch"
        Me.swfbShearch.Size = New System.Drawing.Size(96, 22)
        Me.swfbShearch.TabIndex = 5
        Me.swfbShearch.Text = "Analyser"
        '
        'swfbPathReferences
        '
        Me.swfbPathReferences.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfbPathReferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfbPathReferences.Location = New System.Drawing.Point(484, 178)
        Me.swfbPathReferences.Name = "swfbPathReferences"
        Me.swfbPathReferences.Size = New System.Drawing.Size(32, 22)
        Me.swfbPathReferences.TabIndex = 4
        Me.swfbPathReferences.Text = "..."
        '
        'swflvWhereUsed
        '
        Me.swflvWhereUsed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swflvWhereUsed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chUsedType, Me.chUsedPath, Me.chUsedState})
        Me.swflvWhereUsed.FullRowSelect = True
        Me.swflvWhereUsed.GridLines = True
        Me.swflvWhereUsed.Location = New System.Drawing.Point(8, 16)
        Me.swflvWhereUsed.Name = "swflvWhereUsed"
        Me.swflvWhereUsed.Size = New System.Drawing.Size(636, 155)
        Me.swflvWhereUsed.TabIndex = 2
        Me.swflvWhereUsed.UseCompatibleStateImageBehavior = False
        Me.swflvWhereUsed.View = System.Windows.Forms.View.Details
        '
        'chUsedType
        '
        Me.chUsedType.Text = "Type"
        Me.chUsedType.Width = 133
        '
        'chUsedPath
        '
        Me.chUsedPath.Text = "Chemin"
        Me.chUsedPath.Width = 368
        '
        'chUsedState
        '
        Me.chUsedState.Text = "Etat"
        '
        'swfSReferences
        '
        Me.swfSReferences.BackColor = System.Drawing.SystemColors.ControlLight
        Me.swfSReferences.Dock = System.Windows.Forms.DockStyle.Top
        Me.swfSReferences.Location = New System.Drawing.Point(0, 152)
        Me.swfSReferences.Name = "swfSReferences"
        Me.swfSReferences.Size = New System.Drawing.Size(652, 8)
        Me.swfSReferences.TabIndex = 3
        Me.swfSReferences.TabStop = False
        '
        'swfgbReferences1
        '
        Me.swfgbReferences1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.swfgbReferences1.Controls.Add(Me.swflvReferences)
        Me.swfgbReferences1.Dock = System.Windows.Forms.DockStyle.Top
        Me.swfgbReferences1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.swfgbReferences1.Location = New System.Drawing.Point(0, 0)
        Me.swfgbReferences1.Name = "swfgbReferences1"
        Me.swfgbReferences1.Size = New System.Drawing.Size(652, 152)
        Me.swfgbReferences1.TabIndex = 2
        Me.swfgbReferences1.TabStop = False
        Me.swfgbReferences1.Text = "Références externes "
        '
        'swflvReferences
        '
        Me.swflvReferences.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swflvReferences.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chRefExterneType, Me.chRefExternePath, Me.chRefExterneState})
        Me.swflvReferences.FullRowSelect = True
        Me.swflvReferences.GridLines = True
        Me.swflvReferences.Location = New System.Drawing.Point(8, 16)
        Me.swflvReferences.Name = "swflvReferences"
        Me.swflvReferences.Size = New System.Drawing.Size(636, 128)
        Me.swflvReferences.TabIndex = 3
        Me.swflvReferences.UseCompatibleStateImageBehavior = False
        Me.swflvReferences.View = System.Windows.Forms.View.Details
        '
        'chRefExterneType
        '
        Me.chRefExterneType.Text = "Type"
        Me.chRefExterneType.Width = 133
        '
        'chRefExternePath
        '
        Me.chRefExternePath.Text = "Chemin"
        Me.chRefExternePath.Width = 368
        '
        'chRefExterneState
        '
        Me.chRefExterneState.Text = "Etat"
        '
        'tpSolidWorks
        '
        Me.tpSolidWorks.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpSolidWorks.Controls.Add(Me.swflvInfoSW)
        Me.tpSolidWorks.Controls.Add(Me.Splitter1)
        Me.tpSolidWorks.Controls.Add(Me.swftvInfosSW)
        Me.tpSolidWorks.ImageIndex = 4
        Me.tpSolidWorks.Location = New System.Drawing.Point(4, 23)
        Me.tpSolidWorks.Name = "tpSolidWorks"
        Me.tpSolidWorks.Size = New System.Drawing.Size(652, 366)
        Me.tpSolidWorks.TabIndex = 4
        Me.tpSolidWorks.Text = "Infos document"
        Me.tpSolidWorks.UseVisualStyleBackColor = True
        Me.tpSolidWorks.Visible = False
        '
        'swflvInfoSW
        '
        Me.swflvInfoSW.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chValue})
        Me.swflvInfoSW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.swflvInfoSW.Location = New System.Drawing.Point(176, 0)
        Me.swflvInfoSW.Name = "swflvInfoSW"
        Me.swflvInfoSW.Size = New System.Drawing.Size(476, 366)
        Me.swflvInfoSW.TabIndex = 5
        Me.swflvInfoSW.UseCompatibleStateImageBehavior = False
        Me.swflvInfoSW.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Nom"
        Me.chName.Width = 128
        '
        'chValue
        '
        Me.chValue.Text = "Valeur"
        Me.chValue.Width = 237
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(168, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 366)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'swftvInfosSW
        '
        Me.swftvInfosSW.Dock = System.Windows.Forms.DockStyle.Left
        Me.swftvInfosSW.Location = New System.Drawing.Point(0, 0)
        Me.swftvInfosSW.Name = "swftvInfosSW"
        Me.swftvInfosSW.Size = New System.Drawing.Size(168, 366)
        Me.swftvInfosSW.TabIndex = 3
        '
        'tpAbout
        '
        Me.tpAbout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpAbout.Controls.Add(Me.GroupBox1)
        Me.tpAbout.ImageIndex = 5
        Me.tpAbout.Location = New System.Drawing.Point(4, 23)
        Me.tpAbout.Name = "tpAbout"
        Me.tpAbout.Size = New System.Drawing.Size(652, 366)
        Me.tpAbout.TabIndex = 6
        Me.tpAbout.Text = "A propos du Viewer"
        Me.tpAbout.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox1.Controls.Add(Me.swfpbeDrawings)
        Me.GroupBox1.Controls.Add(Me.swftbAbout)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 366)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'swfpbeDrawings
        '
        Me.swfpbeDrawings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbeDrawings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbeDrawings.Image = CType(resources.GetObject("swfpbeDrawings.Image"), System.Drawing.Image)
        Me.swfpbeDrawings.Location = New System.Drawing.Point(518, 322)
        Me.swfpbeDrawings.Name = "swfpbeDrawings"
        Me.swfpbeDrawings.Size = New System.Drawing.Size(118, 32)
        Me.swfpbeDrawings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbeDrawings.TabIndex = 25
        Me.swfpbeDrawings.TabStop = False
        '
        'swftbAbout
        '
        Me.swftbAbout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swftbAbout.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.swftbAbout.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swftbAbout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.swftbAbout.Location = New System.Drawing.Point(8, 16)
        Me.swftbAbout.Name = "swftbAbout"
        Me.swftbAbout.Size = New System.Drawing.Size(638, 346)
        Me.swftbAbout.TabIndex = 2
        Me.swftbAbout.Text = "Des portions de ce logiciel sont protégées par copyright et demeurent la propriét" & _
            "é de :"
        '
        'swfpb4
        '
        Me.swfpb4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpb4.BackColor = System.Drawing.Color.Transparent
        Me.swfpb4.Cursor = System.Windows.Forms.Cursors.PanSE
        Me.swfpb4.Image = CType(resources.GetObject("swfpb4.Image"), System.Drawing.Image)
        Me.swfpb4.Location = New System.Drawing.Point(670, 595)
        Me.swfpb4.Name = "swfpb4"
        Me.swfpb4.Size = New System.Drawing.Size(16, 16)
        Me.swfpb4.TabIndex = 17
        Me.swfpb4.TabStop = False
        '
        'swfpbDown
        '
        Me.swfpbDown.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbDown.Image = CType(resources.GetObject("swfpbDown.Image"), System.Drawing.Image)
        Me.swfpbDown.Location = New System.Drawing.Point(0, 608)
        Me.swfpbDown.Name = "swfpbDown"
        Me.swfpbDown.Size = New System.Drawing.Size(686, 3)
        Me.swfpbDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.swfpbDown.TabIndex = 22
        Me.swfpbDown.TabStop = False
        '
        'swfpbRight
        '
        Me.swfpbRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbRight.Image = CType(resources.GetObject("swfpbRight.Image"), System.Drawing.Image)
        Me.swfpbRight.Location = New System.Drawing.Point(683, 24)
        Me.swfpbRight.Name = "swfpbRight"
        Me.swfpbRight.Size = New System.Drawing.Size(3, 595)
        Me.swfpbRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.swfpbRight.TabIndex = 23
        Me.swfpbRight.TabStop = False
        '
        'swfpbLeft
        '
        Me.swfpbLeft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swfpbLeft.Image = CType(resources.GetObject("swfpbLeft.Image"), System.Drawing.Image)
        Me.swfpbLeft.Location = New System.Drawing.Point(0, 24)
        Me.swfpbLeft.Name = "swfpbLeft"
        Me.swfpbLeft.Size = New System.Drawing.Size(3, 595)
        Me.swfpbLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.swfpbLeft.TabIndex = 24
        Me.swfpbLeft.TabStop = False
        '
        'swfpbDownRight
        '
        Me.swfpbDownRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbDownRight.Image = CType(resources.GetObject("swfpbDownRight.Image"), System.Drawing.Image)
        Me.swfpbDownRight.Location = New System.Drawing.Point(682, 607)
        Me.swfpbDownRight.Name = "swfpbDownRight"
        Me.swfpbDownRight.Size = New System.Drawing.Size(4, 4)
        Me.swfpbDownRight.TabIndex = 27
        Me.swfpbDownRight.TabStop = False
        '
        'swfpbDownLeft
        '
        Me.swfpbDownLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.swfpbDownLeft.Image = CType(resources.GetObject("swfpbDownLeft.Image"), System.Drawing.Image)
        Me.swfpbDownLeft.Location = New System.Drawing.Point(0, 607)
        Me.swfpbDownLeft.Name = "swfpbDownLeft"
        Me.swfpbDownLeft.Size = New System.Drawing.Size(4, 4)
        Me.swfpbDownLeft.TabIndex = 28
        Me.swfpbDownLeft.TabStop = False
        '
        'swfpbLogoMyCADlibrairies
        '
        Me.swfpbLogoMyCADlibrairies.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.swfpbLogoMyCADlibrairies.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoMyCADlibrairies.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoMyCADlibrairies.Image = CType(resources.GetObject("swfpbLogoMyCADlibrairies.Image"), System.Drawing.Image)
        Me.swfpbLogoMyCADlibrairies.Location = New System.Drawing.Point(215, 571)
        Me.swfpbLogoMyCADlibrairies.Name = "swfpbLogoMyCADlibrairies"
        Me.swfpbLogoMyCADlibrairies.Size = New System.Drawing.Size(143, 32)
        Me.swfpbLogoMyCADlibrairies.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoMyCADlibrairies.TabIndex = 29
        Me.swfpbLogoMyCADlibrairies.TabStop = False
        '
        'swfpbLogoRalreTiaPlace
        '
        Me.swfpbLogoRalreTiaPlace.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.swfpbLogoRalreTiaPlace.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoRalreTiaPlace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoRalreTiaPlace.Image = CType(resources.GetObject("swfpbLogoRalreTiaPlace.Image"), System.Drawing.Image)
        Me.swfpbLogoRalreTiaPlace.Location = New System.Drawing.Point(359, 571)
        Me.swfpbLogoRalreTiaPlace.Name = "swfpbLogoRalreTiaPlace"
        Me.swfpbLogoRalreTiaPlace.Size = New System.Drawing.Size(125, 32)
        Me.swfpbLogoRalreTiaPlace.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoRalreTiaPlace.TabIndex = 30
        Me.swfpbLogoRalreTiaPlace.TabStop = False
        '
        'swfpbLogoMyCADstore
        '
        Me.swfpbLogoMyCADstore.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.swfpbLogoMyCADstore.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoMyCADstore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoMyCADstore.Image = CType(resources.GetObject("swfpbLogoMyCADstore.Image"), System.Drawing.Image)
        Me.swfpbLogoMyCADstore.Location = New System.Drawing.Point(487, 571)
        Me.swfpbLogoMyCADstore.Name = "swfpbLogoMyCADstore"
        Me.swfpbLogoMyCADstore.Size = New System.Drawing.Size(123, 32)
        Me.swfpbLogoMyCADstore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoMyCADstore.TabIndex = 31
        Me.swfpbLogoMyCADstore.TabStop = False
        '
        'swfpbLogoSend
        '
        Me.swfpbLogoSend.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.swfpbLogoSend.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoSend.Image = CType(resources.GetObject("swfpbLogoSend.Image"), System.Drawing.Image)
        Me.swfpbLogoSend.Location = New System.Drawing.Point(79, 571)
        Me.swfpbLogoSend.Name = "swfpbLogoSend"
        Me.swfpbLogoSend.Size = New System.Drawing.Size(139, 33)
        Me.swfpbLogoSend.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoSend.TabIndex = 32
        Me.swfpbLogoSend.TabStop = False
        '
        'swfpbLogoTalsaro
        '
        Me.swfpbLogoTalsaro.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.swfpbLogoTalsaro.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoTalsaro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoTalsaro.Image = CType(resources.GetObject("swfpbLogoTalsaro.Image"), System.Drawing.Image)
        Me.swfpbLogoTalsaro.Location = New System.Drawing.Point(495, 48)
        Me.swfpbLogoTalsaro.Name = "swfpbLogoTalsaro"
        Me.swfpbLogoTalsaro.Size = New System.Drawing.Size(116, 68)
        Me.swfpbLogoTalsaro.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoTalsaro.TabIndex = 33
        Me.swfpbLogoTalsaro.TabStop = False
        '
        'swfpbLogoSolidWorks
        '
        Me.swfpbLogoSolidWorks.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.swfpbLogoSolidWorks.BackColor = System.Drawing.Color.Transparent
        Me.swfpbLogoSolidWorks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.swfpbLogoSolidWorks.Image = CType(resources.GetObject("swfpbLogoSolidWorks.Image"), System.Drawing.Image)
        Me.swfpbLogoSolidWorks.Location = New System.Drawing.Point(71, 48)
        Me.swfpbLogoSolidWorks.Name = "swfpbLogoSolidWorks"
        Me.swfpbLogoSolidWorks.Size = New System.Drawing.Size(116, 68)
        Me.swfpbLogoSolidWorks.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbLogoSolidWorks.TabIndex = 34
        Me.swfpbLogoSolidWorks.TabStop = False
        '
        'swfpbBar
        '
        Me.swfpbBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbBar.Image = CType(resources.GetObject("swfpbBar.Image"), System.Drawing.Image)
        Me.swfpbBar.Location = New System.Drawing.Point(96, 7)
        Me.swfpbBar.Name = "swfpbBar"
        Me.swfpbBar.Size = New System.Drawing.Size(566, 32)
        Me.swfpbBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.swfpbBar.TabIndex = 35
        Me.swfpbBar.TabStop = False
        '
        'swfpbBarLeft
        '
        Me.swfpbBarLeft.Image = CType(resources.GetObject("swfpbBarLeft.Image"), System.Drawing.Image)
        Me.swfpbBarLeft.Location = New System.Drawing.Point(0, 1)
        Me.swfpbBarLeft.Name = "swfpbBarLeft"
        Me.swfpbBarLeft.Size = New System.Drawing.Size(192, 44)
        Me.swfpbBarLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbBarLeft.TabIndex = 36
        Me.swfpbBarLeft.TabStop = False
        '
        'swfpbBarRight
        '
        Me.swfpbBarRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swfpbBarRight.Image = CType(resources.GetObject("swfpbBarRight.Image"), System.Drawing.Image)
        Me.swfpbBarRight.Location = New System.Drawing.Point(547, 7)
        Me.swfpbBarRight.Name = "swfpbBarRight"
        Me.swfpbBarRight.Size = New System.Drawing.Size(139, 32)
        Me.swfpbBarRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.swfpbBarRight.TabIndex = 37
        Me.swfpbBarRight.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(8, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 443)
        Me.Panel1.TabIndex = 38
        '
        'swflVersion
        '
        Me.swflVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.swflVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.swflVersion.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swflVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.swflVersion.Location = New System.Drawing.Point(558, 24)
        Me.swflVersion.Name = "swflVersion"
        Me.swflVersion.Size = New System.Drawing.Size(120, 12)
        Me.swflVersion.TabIndex = 39
        Me.swflVersion.Text = "Aperçu v06-10"
        Me.swflVersion.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'swflSendTo
        '
        Me.swflSendTo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.swflSendTo.BackColor = System.Drawing.Color.Transparent
        Me.swflSendTo.Font = New System.Drawing.Font("Arial", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.swflSendTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.swflSendTo.Location = New System.Drawing.Point(108, 579)
        Me.swflSendTo.Name = "swflSendTo"
        Me.swflSendTo.Size = New System.Drawing.Size(99, 16)
        Me.swflSendTo.TabIndex = 40
        Me.swflSendTo.Text = "Envoyer à ..."
        Me.swflSendTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'swfilIcones16x16
        '
        Me.swfilIcones16x16.ImageStream = CType(resources.GetObject("swfilIcones16x16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.swfilIcones16x16.TransparentColor = System.Drawing.Color.Transparent
        Me.swfilIcones16x16.Images.SetKeyName(0, "View.gif")
        Me.swfilIcones16x16.Images.SetKeyName(1, "Edrawings.gif")
        Me.swfilIcones16x16.Images.SetKeyName(2, "Properties.gif")
        Me.swfilIcones16x16.Images.SetKeyName(3, "Referencies.gif")
        Me.swfilIcones16x16.Images.SetKeyName(4, "Help.gif")
        Me.swfilIcones16x16.Images.SetKeyName(5, "Info.gif")
        '
        'swffMain
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(686, 611)
        Me.Controls.Add(Me.swflSendTo)
        Me.Controls.Add(Me.swflVersion)
        Me.Controls.Add(Me.swfpbBarLeft)
        Me.Controls.Add(Me.swfpbBarRight)
        Me.Controls.Add(Me.swfpbDownLeft)
        Me.Controls.Add(Me.swfpbDownRight)
        Me.Controls.Add(Me.swfpbLeft)
        Me.Controls.Add(Me.swfpIn)
        Me.Controls.Add(Me.swfpbLogoMyCADservices)
        Me.Controls.Add(Me.swfpbLogoSend)
        Me.Controls.Add(Me.swfpbLogoMyCADlibrairies)
        Me.Controls.Add(Me.swfpbLogoRalreTiaPlace)
        Me.Controls.Add(Me.swfpbLogoSolidWorks)
        Me.Controls.Add(Me.swfpbLogoTalsaro)
        Me.Controls.Add(Me.swfpbDown)
        Me.Controls.Add(Me.swfpbRight)
        Me.Controls.Add(Me.swfpb4)
        Me.Controls.Add(Me.swfpbLogoMyCADstore)
        Me.Controls.Add(Me.swfpbBar)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 580)
        Me.Name = "swffMain"
        Me.Text = "Viewer RalreTia"
        CType(Me.swfpbLogoMyCADservices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.swfpIn.ResumeLayout(False)
        Me.swfpIn.PerformLayout()
        CType(Me.swfpbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.swftcTabs.ResumeLayout(False)
        Me.tpViewer.ResumeLayout(False)
        CType(Me.swfpbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEdrawing.ResumeLayout(False)
        CType(Me.swfEDrawingView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.swfpEDWTools.ResumeLayout(False)
        CType(Me.swfpbEDWStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWMass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWZoomFit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWAnimate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbEDWSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpProperties.ResumeLayout(False)
        Me.tpWhereUsed.ResumeLayout(False)
        Me.swfgbReferences2.ResumeLayout(False)
        Me.swfgbReferences2.PerformLayout()
        Me.swfgbReferences1.ResumeLayout(False)
        Me.tpSolidWorks.ResumeLayout(False)
        Me.tpAbout.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.swfpbeDrawings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbDownRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbDownLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoMyCADlibrairies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoRalreTiaPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoMyCADstore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoTalsaro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbLogoSolidWorks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbBarLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swfpbBarRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
