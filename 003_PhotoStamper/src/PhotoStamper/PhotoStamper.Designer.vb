Namespace PhotoStamper
Partial Public Class PhotoStamper

    Inherits System.Windows.Forms.RibbonForm

    ''' <summary>
    ''' Only ThumbnailContextMenu is created with this container, so disposing the container also
    ''' disposes that menu.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Splitter1 keeps the Splitter default dock, Left, and resizes ExpTree1 only because it sits
    ''' just above ExpTree1 in the content panel's z-order. Docking runs from the last added
    ''' control: ExpTree1, Splitter1, PictureBox1, PreviewSplitter, then ImageListView1 fills the
    ''' rest. Reordering those Add calls changes the layout.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' Thumbnails start at 120 by 120 here, while tbImageSize starts at 160; nothing in this setup
    ''' links the two.
    ''' </summary>
    Friend WithEvents ImageListView1 As Manina.Windows.Forms.ImageListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlideShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This label is not auto-sized, so it keeps a fixed 108-pixel slot at the right end of the
    ''' bar, under the slider.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' printDialog and PrintPreviewWindow share PrintJob, so printer settings chosen in the dialog
    ''' apply to the preview and to printing.
    ''' </summary>
    Friend WithEvents printDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents ContextClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextEffectMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ribbon is 142 high, matching Panel1's top at y 142. Tabs show in the order RibbonTab3,
    ''' tabBtnViews, RibbonTab2, and RibbonButton1 sits in a quick access drop-down that is hidden.
    ''' </summary>
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem1 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonSeparator2 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem2 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem3 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem4 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonSeparator3 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem5 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem6 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonSeparator4 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem7 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem8 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem9 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbMenuItem10 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonSeparator5 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents RibbonOrbMenuItem11 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents RibbonOrbOptionButton1 As System.Windows.Forms.RibbonOrbOptionButton
    Friend WithEvents RibbonButton1 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab3 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton25 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton8 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton4 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton9 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton5 As System.Windows.Forms.RibbonButton
    Friend WithEvents ribPanelEffects As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton14 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel11 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonItemGroup2 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel3 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbStampSpot As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel13 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbStampFont As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonItemGroup3 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel15 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbImageSize As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel21 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbDefaultImageSize As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonItemGroup4 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel1 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbOpenAction As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel2 As System.Windows.Forms.RibbonLabel
    Friend WithEvents cmbDeleteAction As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonItemGroup5 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel4 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox1 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel5 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox2 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonItemGroup6 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel6 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox3 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel7 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox4 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonItemGroup7 As System.Windows.Forms.RibbonItemGroup
    Friend WithEvents RibbonLabel8 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox5 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RibbonLabel9 As System.Windows.Forms.RibbonLabel
    Friend WithEvents RibbonComboBox6 As System.Windows.Forms.RibbonComboBox
    Friend WithEvents tabBtnViews As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton16 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton17 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton18 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton6 As System.Windows.Forms.RibbonButton
    Friend WithEvents ribPanelWindow As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton13 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton11 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton27 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton15 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton7 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab2 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel3 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton19 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton20 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton21 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton22 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton23 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton24 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton26 As System.Windows.Forms.RibbonButton
    ''' <summary>
    ''' Both check boxes start checked. RibbonButtonLockWorkspace also starts checked and toggles on click.
    ''' </summary>
    Friend WithEvents RibbonCheckBoxShowEngraved As System.Windows.Forms.RibbonCheckBox
    Friend WithEvents RibbonCheckBoxUseText As System.Windows.Forms.RibbonCheckBox
    Friend WithEvents RibbonPanel4 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButton28 As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel5 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonButtonLockWorkspace As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonButton30 As System.Windows.Forms.RibbonButton
    ''' <summary>
    ''' Panel1 is added before Ribbon1 and StatusBar, and later-added controls take their edges
    ''' first, so Panel1's Fill gets what remains.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The range is 40 to 280. SmallChange 5 gives 48 steps from end to end, and LargeChange 40
    ''' gives 6. The slider, its labels and icons are anchored bottom-right and added before
    ''' StatusBar, so they draw over it; adding them after StatusBar would hide them.
    ''' </summary>
    Friend WithEvents tbImageSize As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Label1 and Label2 are 3-pixel Window-colored strips at y 502 and 522, framing the slider
    ''' against the status bar.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox

#Region "Designer Code"

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PhotoStamper))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.MainContainer = New System.Windows.Forms.ToolStripContainer
        Me.ImageListView1 = New Manina.Windows.Forms.ImageListView
        Me.PreviewSplitter = New System.Windows.Forms.Splitter
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ExpTree1 = New ExpTreeLib.ExpTree
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RotateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EraseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EraseSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSaveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextRefreshMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlideShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.ProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ElapsedLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.printDialog = New System.Windows.Forms.PrintDialog
        Me.PrintJob = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewWindow = New System.Windows.Forms.PrintPreviewDialog
        Me.ThumbnailContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextDeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSeparatorLine = New System.Windows.Forms.ToolStripSeparator
        Me.ContextRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextStampMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextDeleteAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextOpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPropertiesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextPrintMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextShareMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextSendMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMoveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextRotateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextUploadMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextClearMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextEffectMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ribbon1 = New System.Windows.Forms.Ribbon
        Me.RibbonSeparator1 = New System.Windows.Forms.RibbonSeparator
        Me.RibbonOrbMenuItem1 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonSeparator2 = New System.Windows.Forms.RibbonSeparator
        Me.RibbonOrbMenuItem2 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem3 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem4 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonSeparator3 = New System.Windows.Forms.RibbonSeparator
        Me.RibbonOrbMenuItem5 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem6 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonSeparator4 = New System.Windows.Forms.RibbonSeparator
        Me.RibbonOrbMenuItem7 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem8 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem9 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbMenuItem10 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonSeparator5 = New System.Windows.Forms.RibbonSeparator
        Me.RibbonOrbMenuItem11 = New System.Windows.Forms.RibbonOrbMenuItem
        Me.RibbonOrbOptionButton1 = New System.Windows.Forms.RibbonOrbOptionButton
        Me.RibbonButton1 = New System.Windows.Forms.RibbonButton
        Me.RibbonTab3 = New System.Windows.Forms.RibbonTab
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton25 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton8 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton4 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton9 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton5 = New System.Windows.Forms.RibbonButton
        Me.ribPanelEffects = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton14 = New System.Windows.Forms.RibbonButton
        Me.RibbonPanel11 = New System.Windows.Forms.RibbonPanel
        Me.RibbonItemGroup2 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel3 = New System.Windows.Forms.RibbonLabel
        Me.cmbStampSpot = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel13 = New System.Windows.Forms.RibbonLabel
        Me.cmbStampFont = New System.Windows.Forms.RibbonComboBox
        Me.RibbonItemGroup3 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel15 = New System.Windows.Forms.RibbonLabel
        Me.cmbImageSize = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel21 = New System.Windows.Forms.RibbonLabel
        Me.cmbDefaultImageSize = New System.Windows.Forms.RibbonComboBox
        Me.RibbonItemGroup4 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel1 = New System.Windows.Forms.RibbonLabel
        Me.cmbOpenAction = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel2 = New System.Windows.Forms.RibbonLabel
        Me.cmbDeleteAction = New System.Windows.Forms.RibbonComboBox
        Me.RibbonItemGroup5 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel4 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox1 = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel5 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox2 = New System.Windows.Forms.RibbonComboBox
        Me.RibbonItemGroup6 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel6 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox3 = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel7 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox4 = New System.Windows.Forms.RibbonComboBox
        Me.RibbonItemGroup7 = New System.Windows.Forms.RibbonItemGroup
        Me.RibbonLabel8 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox5 = New System.Windows.Forms.RibbonComboBox
        Me.RibbonLabel9 = New System.Windows.Forms.RibbonLabel
        Me.RibbonComboBox6 = New System.Windows.Forms.RibbonComboBox
        Me.tabBtnViews = New System.Windows.Forms.RibbonTab
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton16 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton17 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton18 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton6 = New System.Windows.Forms.RibbonButton
        Me.ribPanelWindow = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton13 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton11 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton27 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton15 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton7 = New System.Windows.Forms.RibbonButton
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton19 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton20 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton21 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton22 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton23 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton24 = New System.Windows.Forms.RibbonButton
        Me.RibbonButton26 = New System.Windows.Forms.RibbonButton
        Me.RibbonCheckBoxShowEngraved = New System.Windows.Forms.RibbonCheckBox
        Me.RibbonCheckBoxUseText = New System.Windows.Forms.RibbonCheckBox
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel
        Me.RibbonButton28 = New System.Windows.Forms.RibbonButton
        Me.RibbonPanel5 = New System.Windows.Forms.RibbonPanel
        Me.RibbonButtonLockWorkspace = New System.Windows.Forms.RibbonButton
        Me.RibbonButton30 = New System.Windows.Forms.RibbonButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbImageSize = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.MainContainer.ContentPanel.SuspendLayout()
        Me.MainContainer.TopToolStripPanel.SuspendLayout()
        Me.MainContainer.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        Me.ThumbnailContextMenu.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tbImageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "View Pictures From A Folder:"
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 359)
        Me.Splitter1.TabIndex = 50
        Me.Splitter1.TabStop = False
        '
        'MainContainer
        '
        '
        'MainContainer.ContentPanel
        '
        Me.MainContainer.ContentPanel.Controls.Add(Me.ImageListView1)
        Me.MainContainer.ContentPanel.Controls.Add(Me.PreviewSplitter)
        Me.MainContainer.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.MainContainer.ContentPanel.Controls.Add(Me.Splitter1)
        Me.MainContainer.ContentPanel.Controls.Add(Me.ExpTree1)
        Me.MainContainer.ContentPanel.Size = New System.Drawing.Size(904, 359)
        Me.MainContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainContainer.LeftToolStripPanelVisible = False
        Me.MainContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainContainer.Name = "ToolStripContainer1"
        Me.MainContainer.RightToolStripPanelVisible = False
        Me.MainContainer.Size = New System.Drawing.Size(904, 359)
        Me.MainContainer.TabIndex = 13
        Me.MainContainer.Text = "ToolStripContainer1"
        '
        'MainContainer.TopToolStripPanel
        '
        Me.MainContainer.TopToolStripPanel.Controls.Add(Me.MainMenu)
        '
        'ImageListView1
        '
        Me.ImageListView1.AllowCheckBoxClick = False
        Me.ImageListView1.AllowDrag = True
        Me.ImageListView1.AllowDrop = True
        Me.ImageListView1.ColumnHeaderFont = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ImageListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageListView1.GroupHeaderFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ImageListView1.Location = New System.Drawing.Point(203, 0)
        Me.ImageListView1.Name = "ImageListView1"
        Me.ImageListView1.PersistentCacheFile = String.Empty
        Me.ImageListView1.PersistentCacheSize = 100L
        Me.ImageListView1.Size = New System.Drawing.Size(701, 211)
        Me.ImageListView1.TabIndex = 61
        Me.ImageListView1.ThumbnailSize = New System.Drawing.Size(120, 120)
        '
        'PreviewSplitter
        '
        Me.PreviewSplitter.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PreviewSplitter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PreviewSplitter.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.PreviewSplitter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PreviewSplitter.Location = New System.Drawing.Point(203, 211)
        Me.PreviewSplitter.MinSize = 40
        Me.PreviewSplitter.Name = "Splitter2"
        Me.PreviewSplitter.Size = New System.Drawing.Size(701, 3)
        Me.PreviewSplitter.TabIndex = 60
        Me.PreviewSplitter.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(203, 214)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(701, 145)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.AllowFolderRename = True
        Me.ExpTree1.BackColor = System.Drawing.SystemColors.Control
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpTree1.ForeColor = System.Drawing.SystemColors.Control
        Me.ExpTree1.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowHiddenFolders = False
        Me.ExpTree1.ShowLines = False
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(200, 359)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.ExpTree1.TabIndex = 4
        '
        'MainMenu
        '
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutMenuItem, Me.OptionsToolStripMenuItem, Me.ViewMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(172, 24)
        Me.MainMenu.TabIndex = 2
        Me.MainMenu.Text = "MenuStrip1"
        Me.MainMenu.Visible = False
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RotateMenuItem, Me.LanguageMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'RotateMenuItem
        '
        Me.RotateMenuItem.Enabled = False
        Me.RotateMenuItem.Name = "SaveToolStripMenuItem"
        Me.RotateMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.RotateMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.RotateMenuItem.Text = "Save Current Image"
        '
        'LanguageMenuItem
        '
        Me.LanguageMenuItem.Enabled = False
        Me.LanguageMenuItem.Name = "PrintToolStripMenuItem"
        Me.LanguageMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.LanguageMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.LanguageMenuItem.Text = "Print Current Image..."
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectToolStripMenuItem, Me.DownloadMenuItem, Me.EraseMenuItem, Me.ToolsMenuItem, Me.ZoomMenuItem, Me.EraseSelectionToolStripMenuItem})
        Me.AboutMenuItem.Name = "EditToolStripMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.AboutMenuItem.Text = "Edit"
        '
        'SelectToolStripMenuItem
        '
        Me.SelectToolStripMenuItem.Enabled = False
        Me.SelectToolStripMenuItem.Name = "SelectToolStripMenuItem"
        Me.SelectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.SelectToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SelectToolStripMenuItem.Text = "Select"
        '
        'DownloadMenuItem
        '
        Me.DownloadMenuItem.Enabled = False
        Me.DownloadMenuItem.Name = "CopyToolStripMenuItem"
        Me.DownloadMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.DownloadMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DownloadMenuItem.Text = "Copy Clipboard"
        '
        'EraseMenuItem
        '
        Me.EraseMenuItem.Enabled = False
        Me.EraseMenuItem.Name = "PasteToolStripMenuItem"
        Me.EraseMenuItem.ShortcutKeyDisplayString = "Ctrl+Shift+V"
        Me.EraseMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EraseMenuItem.Text = StringLookup.Lookup(698423578)
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Enabled = False
        Me.ToolsMenuItem.Name = "RectangleToolStripMenuItem"
        Me.ToolsMenuItem.ShortcutKeyDisplayString = String.Empty
        Me.ToolsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolsMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ToolsMenuItem.Text = StringLookup.Lookup(698420583)
        '
        'ZoomMenuItem
        '
        Me.ZoomMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportMenuItem, Me.ExportMenuItem, Me.ReportMenuItem})
        Me.ZoomMenuItem.Enabled = False
        Me.ZoomMenuItem.Name = "EraseSelectionToolStripMenuItem"
        Me.ZoomMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ZoomMenuItem.Text = StringLookup.Lookup(698420566)
        '
        'ImportMenuItem
        '
        Me.ImportMenuItem.Name = StringLookup.Lookup(698420571)
        Me.ImportMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.ImportMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ImportMenuItem.Text = StringLookup.Lookup(698420668)
        Me.ImportMenuItem.ToolTipText = StringLookup.Lookup(698420621)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = StringLookup.Lookup(698420637)
        Me.ExportMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.ExportMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExportMenuItem.Text = StringLookup.Lookup(698420726)
        Me.ExportMenuItem.ToolTipText = StringLookup.Lookup(698420672)
        '
        'ReportMenuItem
        '
        Me.ReportMenuItem.Name = StringLookup.Lookup(698420696)
        Me.ReportMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.ReportMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ReportMenuItem.Text = StringLookup.Lookup(698420273)
        '
        'EraseSelectionToolStripMenuItem
        '
        Me.EraseSelectionToolStripMenuItem.Enabled = False
        Me.EraseSelectionToolStripMenuItem.Name = "EraseSelectionToolStripMenuItem1"
        Me.EraseSelectionToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EraseSelectionToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EraseSelectionToolStripMenuItem.Text = StringLookup.Lookup(698420322)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuItem, Me.SettingsMenuItem, Me.HelpMenuItem, Me.ContextSaveMenuItem, Me.ExitMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.OptionsToolStripMenuItem.Text = "Tools"
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Enabled = False
        Me.PrintMenuItem.Name = "RotateCW90ToolStripMenuItem"
        Me.PrintMenuItem.ShortcutKeyDisplayString = String.Empty
        Me.PrintMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.PrintMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.PrintMenuItem.Text = "Rotate Clockwise 90°"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.Enabled = False
        Me.SettingsMenuItem.Name = "RotateCCW90ToolStripMenuItem"
        Me.SettingsMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.SettingsMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SettingsMenuItem.Text = "Rotate Counter Clockwise 90°"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Enabled = False
        Me.HelpMenuItem.Image = CType(resources.GetObject(StringLookup.Lookup(698421040)), System.Drawing.Image)
        Me.HelpMenuItem.Name = StringLookup.Lookup(698421021)
        Me.HelpMenuItem.ShortcutKeyDisplayString = StringLookup.Lookup(698421116)
        Me.HelpMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.HelpMenuItem.Text = StringLookup.Lookup(698432046)
        '
        'ContextSaveMenuItem
        '
        Me.ContextSaveMenuItem.Checked = True
        Me.ContextSaveMenuItem.CheckOnClick = True
        Me.ContextSaveMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContextSaveMenuItem.Name = StringLookup.Lookup(698421056)
        Me.ContextSaveMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.ContextSaveMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ContextSaveMenuItem.Text = StringLookup.Lookup(698421155)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "FlipHorizontalToolStripMenuItem"
        Me.ExitMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ExitMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ExitMenuItem.Text = "Flip Horizontally"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextRefreshMenuItem, Me.SlideShowToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.ViewMenu.Name = StringLookup.Lookup(698421219)
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "View"
        '
        'ContextRefreshMenuItem
        '
        Me.ContextRefreshMenuItem.Name = "AboutToolStripMenuItem"
        Me.ContextRefreshMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContextRefreshMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ContextRefreshMenuItem.Text = "About"
        '
        'SlideShowToolStripMenuItem
        '
        Me.SlideShowToolStripMenuItem.Name = "SlideShowToolStripMenuItem"
        Me.SlideShowToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.SlideShowToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SlideShowToolStripMenuItem.Text = "Start SlideShow"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar, Me.ElapsedLabel, Me.StatusLabel, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusBar.Location = New System.Drawing.Point(0, 501)
        Me.StatusBar.Name = "StatusStrip1"
        Me.StatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusBar.Size = New System.Drawing.Size(904, 24)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 14
        Me.StatusBar.Text = "StatusStrip1"
        '
        'ProgressBar
        '
        Me.ProgressBar.AutoSize = False
        Me.ProgressBar.Name = "ToolStripProgressBar1"
        Me.ProgressBar.Size = New System.Drawing.Size(100, 18)
        '
        'ElapsedLabel
        '
        Me.ElapsedLabel.Name = "ToolStripStatusLabel2"
        Me.ElapsedLabel.Size = New System.Drawing.Size(671, 19)
        Me.ElapsedLabel.Spring = True
        Me.ElapsedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusLabel
        '
        Me.StatusLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.StatusLabel.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusLabel.Name = "ToolStripStatusLabel1"
        Me.StatusLabel.Size = New System.Drawing.Size(4, 19)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(4, 19)
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(108, 19)
        '
        'printDialog
        '
        Me.printDialog.Document = Me.PrintJob
        Me.printDialog.UseEXDialog = True
        '
        'PrintJob
        '
        Me.PrintJob.DocumentName = "Print Current Image:"
        '
        'PrintPreviewWindow
        '
        Me.PrintPreviewWindow.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewWindow.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewWindow.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewWindow.Document = Me.PrintJob
        Me.PrintPreviewWindow.Enabled = True
        Me.PrintPreviewWindow.Icon = CType(resources.GetObject("printPreview.Icon"), System.Drawing.Icon)
        Me.PrintPreviewWindow.Name = "printPreview"
        Me.PrintPreviewWindow.ShowIcon = False
        Me.PrintPreviewWindow.Visible = False
        '
        'ThumbnailContextMenu
        '
        Me.ThumbnailContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextDeleteMenuItem, Me.ContextCopyMenuItem, Me.ContextPasteMenuItem, Me.ContextSeparatorLine, Me.ContextRenameMenuItem, Me.ContextPropertiesMenuItem, Me.ContextShareMenuItem, Me.ContextSendMenuItem, Me.ContextMoveMenuItem, Me.ContextRotateMenuItem, Me.ContextUploadMenuItem, Me.ContextClearMenuItem, Me.ContextEffectMenuItem})
        Me.ThumbnailContextMenu.Name = "ContextMenuStrip1"
        Me.ThumbnailContextMenu.Size = New System.Drawing.Size(196, 274)
        '
        'ContextDeleteMenuItem
        '
        Me.ContextDeleteMenuItem.Image = ImageResources.GetImage004()
        Me.ContextDeleteMenuItem.Name = "SelectALLToolStripMenuItem"
        Me.ContextDeleteMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextDeleteMenuItem.Text = "Select"
        '
        'ContextCopyMenuItem
        '
        Me.ContextCopyMenuItem.Name = "CopyToClipboardToolStripMenuItem"
        Me.ContextCopyMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextCopyMenuItem.Text = "Copy To Clipboard"
        '
        'ContextPasteMenuItem
        '
        Me.ContextPasteMenuItem.Image = ImageResources.GetImage008()
        Me.ContextPasteMenuItem.Name = "PasteFromClipboardToolStripMenuItem"
        Me.ContextPasteMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextPasteMenuItem.Text = StringLookup.Lookup(698423578)
        '
        'ContextSeparatorLine
        '
        Me.ContextSeparatorLine.Name = "ToolStripSeparator4"
        Me.ContextSeparatorLine.Size = New System.Drawing.Size(192, 6)
        '
        'ContextRenameMenuItem
        '
        Me.ContextRenameMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextStampMenuItem, Me.ContextDeleteAllMenuItem, Me.ContextOpenMenuItem})
        Me.ContextRenameMenuItem.Name = "TransformToolStripMenuItem"
        Me.ContextRenameMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextRenameMenuItem.Text = StringLookup.Lookup(698420566)
        '
        'ContextStampMenuItem
        '
        Me.ContextStampMenuItem.Image = ImageResources.GetImage062()
        Me.ContextStampMenuItem.Name = "RotateCW90ToolStripMenuItem1"
        Me.ContextStampMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.ContextStampMenuItem.Text = "90°"
        '
        'ContextDeleteAllMenuItem
        '
        Me.ContextDeleteAllMenuItem.Image = ImageResources.GetImage058()
        Me.ContextDeleteAllMenuItem.Name = "RotateCCW90ToolStripMenuItem1"
        Me.ContextDeleteAllMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.ContextDeleteAllMenuItem.Text = "90°"
        '
        'ContextOpenMenuItem
        '
        Me.ContextOpenMenuItem.Image = ImageResources.GetImage060()
        Me.ContextOpenMenuItem.Name = "RotateCCW180ToolStripMenuItem1"
        Me.ContextOpenMenuItem.Size = New System.Drawing.Size(97, 22)
        Me.ContextOpenMenuItem.Text = "180°"
        '
        'ContextPropertiesMenuItem
        '
        Me.ContextPropertiesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextPrintMenuItem, Me.ContextEmailMenuItem})
        Me.ContextPropertiesMenuItem.Name = StringLookup.Lookup(698445991)
        Me.ContextPropertiesMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextPropertiesMenuItem.Text = "Flip "
        '
        'ContextPrintMenuItem
        '
        Me.ContextPrintMenuItem.Image = ImageResources.GetImage017()
        Me.ContextPrintMenuItem.Name = "FlipVerticalToolStripMenuItem1"
        Me.ContextPrintMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ContextPrintMenuItem.Text = "Vertically"
        '
        'ContextEmailMenuItem
        '
        Me.ContextEmailMenuItem.Image = ImageResources.GetImage019()
        Me.ContextEmailMenuItem.Name = "FlipHorizontalToolStripMenuItem1"
        Me.ContextEmailMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ContextEmailMenuItem.Text = "Horizontally"
        '
        'ContextShareMenuItem
        '
        Me.ContextShareMenuItem.Image = ImageResources.GetImage079()
        Me.ContextShareMenuItem.Name = StringLookup.Lookup(698446625)
        Me.ContextShareMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextShareMenuItem.Text = StringLookup.Lookup(698420322)
        '
        'ContextSendMenuItem
        '
        Me.ContextSendMenuItem.Image = ImageResources.GetImage006()
        Me.ContextSendMenuItem.Name = StringLookup.Lookup(698446593)
        Me.ContextSendMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextSendMenuItem.Text = StringLookup.Lookup(698431818)
        '
        'ContextMoveMenuItem
        '
        Me.ContextMoveMenuItem.Image = ImageResources.GetImage054()
        Me.ContextMoveMenuItem.Name = StringLookup.Lookup(698446694)
        Me.ContextMoveMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextMoveMenuItem.Text = StringLookup.Lookup(698446661)
        '
        'ContextRotateMenuItem
        '
        Me.ContextRotateMenuItem.Image = ImageResources.GetImage027()
        Me.ContextRotateMenuItem.Name = StringLookup.Lookup(698446666)
        Me.ContextRotateMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextRotateMenuItem.Text = StringLookup.Lookup(698446761)
        '
        'ContextUploadMenuItem
        '
        Me.ContextUploadMenuItem.Image = ImageResources.GetImage047()
        Me.ContextUploadMenuItem.Name = StringLookup.Lookup(698446777)
        Me.ContextUploadMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextUploadMenuItem.Text = "Lasso"
        '
        'ContextClearMenuItem
        '
        Me.ContextClearMenuItem.Image = ImageResources.GetImage010()
        Me.ContextClearMenuItem.Name = StringLookup.Lookup(698446832)
        Me.ContextClearMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextClearMenuItem.Text = StringLookup.Lookup(698446805)
        '
        'ContextEffectMenuItem
        '
        Me.ContextEffectMenuItem.Image = ImageResources.GetImage049()
        Me.ContextEffectMenuItem.Name = StringLookup.Lookup(698446373)
        Me.ContextEffectMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ContextEffectMenuItem.Text = StringLookup.Lookup(698446351)
        '
        'Ribbon1
        '
        Me.Ribbon1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BackColor = System.Drawing.SystemColors.Window
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonSeparator1)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem1)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonSeparator2)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem2)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem3)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem4)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonSeparator3)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem5)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem6)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonSeparator4)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem7)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem8)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem9)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem10)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonSeparator5)
        Me.Ribbon1.OrbDropDown.MenuItems.Add(Me.RibbonOrbMenuItem11)
        Me.Ribbon1.OrbDropDown.Name = String.Empty
        Me.Ribbon1.OrbDropDown.OptionItems.Add(Me.RibbonOrbOptionButton1)
        Me.Ribbon1.OrbDropDown.Size = New System.Drawing.Size(527, 656)
        Me.Ribbon1.OrbDropDown.TabIndex = 0
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbText = "Options"
        '
        '
        '
        Me.Ribbon1.QuickAcessToolbar.DropDownButtonItems.Add(Me.RibbonButton1)
        Me.Ribbon1.QuickAcessToolbar.DropDownButtonVisible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Ribbon1.Size = New System.Drawing.Size(904, 142)
        Me.Ribbon1.TabIndex = 15
        Me.Ribbon1.Tabs.Add(Me.RibbonTab3)
        Me.Ribbon1.Tabs.Add(Me.tabBtnViews)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.Text = "Ribbon1"
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Text = StringLookup.Lookup(698446502)
        '
        'RibbonOrbMenuItem1
        '
        Me.RibbonOrbMenuItem1.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem1.Enabled = False
        Me.RibbonOrbMenuItem1.Image = CType(resources.GetObject("RibbonOrbMenuItem3.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuItem1.SmallImage = CType(resources.GetObject("RibbonOrbMenuItem3.SmallImage"), System.Drawing.Image)
        Me.RibbonOrbMenuItem1.Text = "Selection"
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Text = StringLookup.Lookup(698446581)
        '
        'RibbonOrbMenuItem2
        '
        Me.RibbonOrbMenuItem2.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem2.Enabled = False
        Me.RibbonOrbMenuItem2.Image = CType(resources.GetObject(StringLookup.Lookup(698446585)), System.Drawing.Image)
        Me.RibbonOrbMenuItem2.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698446552)), System.Drawing.Image)
        Me.RibbonOrbMenuItem2.Text = StringLookup.Lookup(698447108)
        '
        'RibbonOrbMenuItem3
        '
        Me.RibbonOrbMenuItem3.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem3.Enabled = False
        Me.RibbonOrbMenuItem3.Image = ImageResources.GetImage039()
        Me.RibbonOrbMenuItem3.SmallImage = ImageResources.GetImage039()
        Me.RibbonOrbMenuItem3.Text = StringLookup.Lookup(698446581)
        '
        'RibbonOrbMenuItem4
        '
        Me.RibbonOrbMenuItem4.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem4.Image = CType(resources.GetObject("RibbonOrbMenuItem6.Image"), System.Drawing.Image)
        Me.RibbonOrbMenuItem4.SmallImage = CType(resources.GetObject("RibbonOrbMenuItem6.SmallImage"), System.Drawing.Image)
        Me.RibbonOrbMenuItem4.Text = "Effects"
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Text = StringLookup.Lookup(698447277)
        '
        'RibbonOrbMenuItem5
        '
        Me.RibbonOrbMenuItem5.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem5.Image = ImageResources.GetImage067()
        Me.RibbonOrbMenuItem5.SmallImage = ImageResources.GetImage067()
        Me.RibbonOrbMenuItem5.Text = "Save All"
        '
        'RibbonOrbMenuItem6
        '
        Me.RibbonOrbMenuItem6.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem6.Image = CType(resources.GetObject(StringLookup.Lookup(698447244)), System.Drawing.Image)
        Me.RibbonOrbMenuItem6.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698447331)), System.Drawing.Image)
        Me.RibbonOrbMenuItem6.Text = StringLookup.Lookup(698447311)
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Text = StringLookup.Lookup(698446887)
        '
        'RibbonOrbMenuItem7
        '
        Me.RibbonOrbMenuItem7.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem7.Image = CType(resources.GetObject(StringLookup.Lookup(698446901)), System.Drawing.Image)
        Me.RibbonOrbMenuItem7.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698446868)), System.Drawing.Image)
        Me.RibbonOrbMenuItem7.Text = StringLookup.Lookup(698446960)
        '
        'RibbonOrbMenuItem8
        '
        Me.RibbonOrbMenuItem8.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem8.Image = CType(resources.GetObject(StringLookup.Lookup(698446971)), System.Drawing.Image)
        Me.RibbonOrbMenuItem8.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698446938)), System.Drawing.Image)
        Me.RibbonOrbMenuItem8.Text = StringLookup.Lookup(698446982)
        '
        'RibbonOrbMenuItem9
        '
        Me.RibbonOrbMenuItem9.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem9.Image = ImageResources.GetImage002()
        Me.RibbonOrbMenuItem9.SmallImage = ImageResources.GetImage002()
        Me.RibbonOrbMenuItem9.Text = StringLookup.Lookup(698446993)
        '
        'RibbonOrbMenuItem10
        '
        Me.RibbonOrbMenuItem10.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem10.Image = ImageResources.GetImage001()
        Me.RibbonOrbMenuItem10.SmallImage = ImageResources.GetImage001()
        Me.RibbonOrbMenuItem10.Text = StringLookup.Lookup(698429778)
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Text = StringLookup.Lookup(698447081)
        '
        'RibbonOrbMenuItem11
        '
        Me.RibbonOrbMenuItem11.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonOrbMenuItem11.Image = ImageResources.GetImage016()
        Me.RibbonOrbMenuItem11.SmallImage = ImageResources.GetImage016()
        Me.RibbonOrbMenuItem11.Text = StringLookup.Lookup(698447103)
        '
        'RibbonOrbOptionButton1
        '
        Me.RibbonOrbOptionButton1.Image = ImageResources.GetImage008()
        Me.RibbonOrbOptionButton1.SmallImage = ImageResources.GetImage008()
        Me.RibbonOrbOptionButton1.Text = "Options"
        '
        'RibbonButton1
        '
        Me.RibbonButton1.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonButton1.Image = CType(resources.GetObject(StringLookup.Lookup(698447042)), System.Drawing.Image)
        Me.RibbonButton1.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698447661)), System.Drawing.Image)
        Me.RibbonButton1.Text = "Save All"
        '
        'RibbonTab3
        '
        Me.RibbonTab3.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab3.Panels.Add(Me.ribPanelEffects)
        Me.RibbonTab3.Panels.Add(Me.RibbonPanel11)
        Me.RibbonTab3.Text = "Options"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ButtonMoreVisible = False
        Me.RibbonPanel1.Items.Add(Me.RibbonButton25)
        Me.RibbonPanel1.Items.Add(Me.RibbonButton8)
        Me.RibbonPanel1.Items.Add(Me.RibbonButton4)
        Me.RibbonPanel1.Items.Add(Me.RibbonButton9)
        Me.RibbonPanel1.Items.Add(Me.RibbonButton5)
        Me.RibbonPanel1.Text = "Selection"
        '
        'RibbonButton25
        '
        Me.RibbonButton25.Enabled = False
        Me.RibbonButton25.Image = CType(resources.GetObject("RibbonButton25.Image"), System.Drawing.Image)
        Me.RibbonButton25.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RibbonButton25.SmallImage = ImageResources.GetImage006()
        Me.RibbonButton25.Text = "Rectangle"
        Me.RibbonButton25.ToolTip = "Rectangle"
        '
        'RibbonButton8
        '
        Me.RibbonButton8.Enabled = False
        Me.RibbonButton8.Image = ImageResources.GetImage055()
        Me.RibbonButton8.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RibbonButton8.SmallImage = ImageResources.GetImage054()
        Me.RibbonButton8.Text = "Elipse"
        Me.RibbonButton8.ToolTip = "Elipse"
        '
        'RibbonButton4
        '
        Me.RibbonButton4.Enabled = False
        Me.RibbonButton4.Image = ImageResources.GetImage028()
        Me.RibbonButton4.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RibbonButton4.SmallImage = ImageResources.GetImage027()
        Me.RibbonButton4.Text = "Polygon"
        Me.RibbonButton4.ToolTip = "Polygon"
        '
        'RibbonButton9
        '
        Me.RibbonButton9.Enabled = False
        Me.RibbonButton9.Image = ImageResources.GetImage048()
        Me.RibbonButton9.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Medium
        Me.RibbonButton9.SmallImage = ImageResources.GetImage047()
        Me.RibbonButton9.Text = "Lasso"
        Me.RibbonButton9.ToolTip = "Lasso"
        '
        'RibbonButton5
        '
        Me.RibbonButton5.Enabled = False
        Me.RibbonButton5.Image = ImageResources.GetImage011()
        Me.RibbonButton5.SmallImage = ImageResources.GetImage010()
        Me.RibbonButton5.Text = StringLookup.Lookup(698446805)
        '
        'ribPanelEffects
        '
        Me.ribPanelEffects.Items.Add(Me.RibbonButton14)
        Me.ribPanelEffects.Text = StringLookup.Lookup(698420322)
        '
        'RibbonButton14
        '
        Me.RibbonButton14.Enabled = False
        Me.RibbonButton14.Image = ImageResources.GetImage080()
        Me.RibbonButton14.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.RibbonButton14.SmallImage = ImageResources.GetImage079()
        Me.RibbonButton14.Text = "Lighten"
        Me.RibbonButton14.ToolTip = "Lighten Background Image"
        '
        'RibbonPanel11
        '
        Me.RibbonPanel11.ButtonMoreVisible = False
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup2)
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup3)
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup4)
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup5)
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup6)
        Me.RibbonPanel11.Items.Add(Me.RibbonItemGroup7)
        Me.RibbonPanel11.Text = "Miscellaneous"
        '
        'RibbonItemGroup2
        '
        Me.RibbonItemGroup2.Items.Add(Me.RibbonLabel3)
        Me.RibbonItemGroup2.Items.Add(Me.cmbStampSpot)
        Me.RibbonItemGroup2.Items.Add(Me.RibbonLabel13)
        Me.RibbonItemGroup2.Items.Add(Me.cmbStampFont)
        '
        'RibbonLabel3
        '
        Me.RibbonLabel3.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel3.Text = "Stamp Date:"
        '
        'cmbStampSpot
        '
        Me.cmbStampSpot.AllowTextEdit = False
        Me.cmbStampSpot.DrawIconsBar = False
        Me.cmbStampSpot.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbStampSpot.TextBoxText = String.Empty
        '
        'RibbonLabel13
        '
        Me.RibbonLabel13.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel13.Text = StringLookup.Lookup(698447840)
        '
        'cmbStampFont
        '
        Me.cmbStampFont.DrawIconsBar = False
        Me.cmbStampFont.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbStampFont.TextBoxText = String.Empty
        '
        'RibbonItemGroup3
        '
        Me.RibbonItemGroup3.Items.Add(Me.RibbonLabel15)
        Me.RibbonItemGroup3.Items.Add(Me.cmbImageSize)
        Me.RibbonItemGroup3.Items.Add(Me.RibbonLabel21)
        Me.RibbonItemGroup3.Items.Add(Me.cmbDefaultImageSize)
        '
        'RibbonLabel15
        '
        Me.RibbonLabel15.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel15.Text = "Open Images:"
        '
        'cmbImageSize
        '
        Me.cmbImageSize.AllowTextEdit = False
        Me.cmbImageSize.DrawIconsBar = False
        Me.cmbImageSize.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbImageSize.TextBoxText = String.Empty
        '
        'RibbonLabel21
        '
        Me.RibbonLabel21.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel21.Text = StringLookup.Lookup(698447840)
        '
        'cmbDefaultImageSize
        '
        Me.cmbDefaultImageSize.DrawIconsBar = False
        Me.cmbDefaultImageSize.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbDefaultImageSize.TextBoxText = String.Empty
        '
        'RibbonItemGroup4
        '
        Me.RibbonItemGroup4.Items.Add(Me.RibbonLabel1)
        Me.RibbonItemGroup4.Items.Add(Me.cmbOpenAction)
        Me.RibbonItemGroup4.Items.Add(Me.RibbonLabel2)
        Me.RibbonItemGroup4.Items.Add(Me.cmbDeleteAction)
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel1.Text = "Open Image Action:"
        '
        'cmbOpenAction
        '
        Me.cmbOpenAction.AllowTextEdit = False
        Me.cmbOpenAction.DrawIconsBar = False
        Me.cmbOpenAction.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbOpenAction.TextBoxText = String.Empty
        '
        'RibbonLabel2
        '
        Me.RibbonLabel2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel2.Text = StringLookup.Lookup(698447840)
        '
        'cmbDeleteAction
        '
        Me.cmbDeleteAction.DrawIconsBar = False
        Me.cmbDeleteAction.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.cmbDeleteAction.TextBoxText = String.Empty
        '
        'RibbonItemGroup5
        '
        Me.RibbonItemGroup5.Items.Add(Me.RibbonLabel4)
        Me.RibbonItemGroup5.Items.Add(Me.RibbonComboBox1)
        Me.RibbonItemGroup5.Items.Add(Me.RibbonLabel5)
        Me.RibbonItemGroup5.Items.Add(Me.RibbonComboBox2)
        '
        'RibbonLabel4
        '
        Me.RibbonLabel4.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel4.Text = StringLookup.Lookup(698447814)
        '
        'RibbonComboBox1
        '
        Me.RibbonComboBox1.AllowTextEdit = False
        Me.RibbonComboBox1.DrawIconsBar = False
        Me.RibbonComboBox1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox1.TextBoxText = String.Empty
        '
        'RibbonLabel5
        '
        Me.RibbonLabel5.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel5.Text = StringLookup.Lookup(698447840)
        '
        'RibbonComboBox2
        '
        Me.RibbonComboBox2.DrawIconsBar = False
        Me.RibbonComboBox2.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox2.TextBoxText = String.Empty
        '
        'RibbonItemGroup6
        '
        Me.RibbonItemGroup6.Items.Add(Me.RibbonLabel6)
        Me.RibbonItemGroup6.Items.Add(Me.RibbonComboBox3)
        Me.RibbonItemGroup6.Items.Add(Me.RibbonLabel7)
        Me.RibbonItemGroup6.Items.Add(Me.RibbonComboBox4)
        '
        'RibbonLabel6
        '
        Me.RibbonLabel6.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel6.Text = StringLookup.Lookup(698447823)
        '
        'RibbonComboBox3
        '
        Me.RibbonComboBox3.AllowTextEdit = False
        Me.RibbonComboBox3.DrawIconsBar = False
        Me.RibbonComboBox3.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox3.TextBoxText = String.Empty
        '
        'RibbonLabel7
        '
        Me.RibbonLabel7.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel7.Text = StringLookup.Lookup(698447840)
        '
        'RibbonComboBox4
        '
        Me.RibbonComboBox4.DrawIconsBar = False
        Me.RibbonComboBox4.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox4.TextBoxText = String.Empty
        '
        'RibbonItemGroup7
        '
        Me.RibbonItemGroup7.Items.Add(Me.RibbonLabel8)
        Me.RibbonItemGroup7.Items.Add(Me.RibbonComboBox5)
        Me.RibbonItemGroup7.Items.Add(Me.RibbonLabel9)
        Me.RibbonItemGroup7.Items.Add(Me.RibbonComboBox6)
        '
        'RibbonLabel8
        '
        Me.RibbonLabel8.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel8.Text = StringLookup.Lookup(698447824)
        '
        'RibbonComboBox5
        '
        Me.RibbonComboBox5.AllowTextEdit = False
        Me.RibbonComboBox5.DrawIconsBar = False
        Me.RibbonComboBox5.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox5.TextBoxText = String.Empty
        '
        'RibbonLabel9
        '
        Me.RibbonLabel9.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonLabel9.Text = StringLookup.Lookup(698447840)
        '
        'RibbonComboBox6
        '
        Me.RibbonComboBox6.DrawIconsBar = False
        Me.RibbonComboBox6.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonComboBox6.TextBoxText = String.Empty
        '
        'tabBtnViews
        '
        Me.tabBtnViews.Panels.Add(Me.RibbonPanel2)
        Me.tabBtnViews.Panels.Add(Me.ribPanelWindow)
        Me.tabBtnViews.Text = StringLookup.Lookup(698447833)
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ButtonMoreVisible = False
        Me.RibbonPanel2.Items.Add(Me.RibbonButton16)
        Me.RibbonPanel2.Items.Add(Me.RibbonButton17)
        Me.RibbonPanel2.Items.Add(Me.RibbonButton18)
        Me.RibbonPanel2.Items.Add(Me.RibbonButton6)
        Me.RibbonPanel2.Text = StringLookup.Lookup(698447404)
        '
        'RibbonButton16
        '
        Me.RibbonButton16.Enabled = False
        Me.RibbonButton16.Image = ImageResources.GetImage005()
        Me.RibbonButton16.SmallImage = ImageResources.GetImage004()
        Me.RibbonButton16.Text = StringLookup.Lookup(698447420)
        Me.RibbonButton16.ToolTip = StringLookup.Lookup(698447374)
        '
        'RibbonButton17
        '
        Me.RibbonButton17.Enabled = False
        Me.RibbonButton17.Image = ImageResources.GetImage030()
        Me.RibbonButton17.SmallImage = ImageResources.GetImage029()
        Me.RibbonButton17.Text = StringLookup.Lookup(698447386)
        Me.RibbonButton17.ToolTip = StringLookup.Lookup(698447478)
        '
        'RibbonButton18
        '
        Me.RibbonButton18.Enabled = False
        Me.RibbonButton18.Image = ImageResources.GetImage009()
        Me.RibbonButton18.SmallImage = ImageResources.GetImage008()
        Me.RibbonButton18.Text = StringLookup.Lookup(698447427)
        Me.RibbonButton18.ToolTip = StringLookup.Lookup(698447455)
        '
        'RibbonButton6
        '
        Me.RibbonButton6.Enabled = False
        Me.RibbonButton6.Image = ImageResources.GetImage065()
        Me.RibbonButton6.SmallImage = ImageResources.GetImage064()
        Me.RibbonButton6.Tag = "All"
        Me.RibbonButton6.Text = StringLookup.Lookup(698420583)
        Me.RibbonButton6.ToolTip = "Clear Rectangle Selections"
        '
        'ribPanelWindow
        '
        Me.ribPanelWindow.ButtonMoreVisible = False
        Me.ribPanelWindow.Items.Add(Me.RibbonButton13)
        Me.ribPanelWindow.Items.Add(Me.RibbonButton11)
        Me.ribPanelWindow.Items.Add(Me.RibbonButton27)
        Me.ribPanelWindow.Items.Add(Me.RibbonButton15)
        Me.ribPanelWindow.Items.Add(Me.RibbonButton7)
        Me.ribPanelWindow.Text = StringLookup.Lookup(698447505)
        '
        'RibbonButton13
        '
        Me.RibbonButton13.AltKey = StringLookup.Lookup(698447597)
        Me.RibbonButton13.Enabled = False
        Me.RibbonButton13.Image = ImageResources.GetImage063()
        Me.RibbonButton13.SmallImage = ImageResources.GetImage062()
        Me.RibbonButton13.Text = StringLookup.Lookup(698447601)
        Me.RibbonButton13.ToolTip = StringLookup.Lookup(698447560)
        '
        'RibbonButton11
        '
        Me.RibbonButton11.AltKey = StringLookup.Lookup(698448180)
        Me.RibbonButton11.Enabled = False
        Me.RibbonButton11.Image = ImageResources.GetImage059()
        Me.RibbonButton11.SmallImage = ImageResources.GetImage058()
        Me.RibbonButton11.Text = StringLookup.Lookup(698448191)
        Me.RibbonButton11.ToolTip = StringLookup.Lookup(698448146)
        '
        'RibbonButton27
        '
        Me.RibbonButton27.AltKey = StringLookup.Lookup(698448241)
        Me.RibbonButton27.Enabled = False
        Me.RibbonButton27.Image = ImageResources.GetImage061()
        Me.RibbonButton27.SmallImage = ImageResources.GetImage060()
        Me.RibbonButton27.Text = StringLookup.Lookup(698448196)
        Me.RibbonButton27.ToolTip = StringLookup.Lookup(698448221)
        '
        'RibbonButton15
        '
        Me.RibbonButton15.Enabled = False
        Me.RibbonButton15.Image = ImageResources.GetImage018()
        Me.RibbonButton15.SmallImage = ImageResources.GetImage017()
        Me.RibbonButton15.Text = StringLookup.Lookup(698448310)
        Me.RibbonButton15.ToolTip = StringLookup.Lookup(698448268)
        '
        'RibbonButton7
        '
        Me.RibbonButton7.Enabled = False
        Me.RibbonButton7.Image = ImageResources.GetImage020()
        Me.RibbonButton7.SmallImage = ImageResources.GetImage019()
        Me.RibbonButton7.Text = StringLookup.Lookup(698448282)
        Me.RibbonButton7.ToolTip = StringLookup.Lookup(698448374)
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel4)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel5)
        Me.RibbonTab2.Text = StringLookup.Lookup(698448322)
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ButtonMoreVisible = False
        Me.RibbonPanel3.Items.Add(Me.RibbonButton19)
        Me.RibbonPanel3.Items.Add(Me.RibbonButton20)
        Me.RibbonPanel3.Items.Add(Me.RibbonButton23)
        Me.RibbonPanel3.Items.Add(Me.RibbonCheckBoxShowEngraved)
        Me.RibbonPanel3.Items.Add(Me.RibbonCheckBoxUseText)
        Me.RibbonPanel3.Text = StringLookup.Lookup(698448341)
        '
        'RibbonButton19
        '
        Me.RibbonButton19.Enabled = False
        Me.RibbonButton19.Image = ImageResources.GetImage034()
        Me.RibbonButton19.SmallImage = ImageResources.GetImage034()
        Me.RibbonButton19.Text = StringLookup.Lookup(698447919)
        Me.RibbonButton19.ToolTip = StringLookup.Lookup(698447930)
        '
        'RibbonButton20
        '
        Me.RibbonButton20.DropDownItems.Add(Me.RibbonButton21)
        Me.RibbonButton20.DropDownItems.Add(Me.RibbonButton22)
        Me.RibbonButton20.Enabled = False
        Me.RibbonButton20.Image = ImageResources.GetImage071()
        Me.RibbonButton20.SmallImage = ImageResources.GetImage070()
        Me.RibbonButton20.Style = System.Windows.Forms.RibbonButtonStyle.SplitDropDown
        Me.RibbonButton20.Text = StringLookup.Lookup(698447888)
        Me.RibbonButton20.ToolTip = StringLookup.Lookup(698447978)
        '
        'RibbonButton21
        '
        Me.RibbonButton21.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonButton21.Enabled = False
        Me.RibbonButton21.Image = CType(resources.GetObject(StringLookup.Lookup(698447953)), System.Drawing.Image)
        Me.RibbonButton21.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698448058)), System.Drawing.Image)
        Me.RibbonButton21.Text = StringLookup.Lookup(698448104)
        '
        'RibbonButton22
        '
        Me.RibbonButton22.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonButton22.Enabled = False
        Me.RibbonButton22.Image = CType(resources.GetObject(StringLookup.Lookup(698448123)), System.Drawing.Image)
        Me.RibbonButton22.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698448681)), System.Drawing.Image)
        Me.RibbonButton22.Text = StringLookup.Lookup(698448740)
        '
        'RibbonButton23
        '
        Me.RibbonButton23.DropDownItems.Add(Me.RibbonButton24)
        Me.RibbonButton23.DropDownItems.Add(Me.RibbonButton26)
        Me.RibbonButton23.Enabled = False
        Me.RibbonButton23.Image = ImageResources.GetImage075()
        Me.RibbonButton23.SmallImage = ImageResources.GetImage074()
        Me.RibbonButton23.Style = System.Windows.Forms.RibbonButtonStyle.SplitDropDown
        Me.RibbonButton23.Text = StringLookup.Lookup(698448761)
        Me.RibbonButton23.ToolTip = StringLookup.Lookup(698448720)
        '
        'RibbonButton24
        '
        Me.RibbonButton24.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonButton24.Enabled = False
        Me.RibbonButton24.Image = CType(resources.GetObject(StringLookup.Lookup(698448819)), System.Drawing.Image)
        Me.RibbonButton24.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698448795)), System.Drawing.Image)
        Me.RibbonButton24.Text = StringLookup.Lookup(698448104)
        '
        'RibbonButton26
        '
        Me.RibbonButton26.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left
        Me.RibbonButton26.Enabled = False
        Me.RibbonButton26.Image = CType(resources.GetObject(StringLookup.Lookup(698448840)), System.Drawing.Image)
        Me.RibbonButton26.SmallImage = CType(resources.GetObject(StringLookup.Lookup(698448445)), System.Drawing.Image)
        Me.RibbonButton26.Text = StringLookup.Lookup(698448740)
        '
        'RibbonCheckBoxShowEngraved
        '
        Me.RibbonCheckBoxShowEngraved.Checked = True
        Me.RibbonCheckBoxShowEngraved.CheckedGroup = String.Empty
        Me.RibbonCheckBoxShowEngraved.Text = StringLookup.Lookup(698448495)
        Me.RibbonCheckBoxShowEngraved.ToolTip = StringLookup.Lookup(698448453)
        '
        'RibbonCheckBoxUseText
        '
        Me.RibbonCheckBoxUseText.Checked = True
        Me.RibbonCheckBoxUseText.Text = StringLookup.Lookup(698448473)
        Me.RibbonCheckBoxUseText.ToolTip = StringLookup.Lookup(698448567)
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.ButtonMoreVisible = False
        Me.RibbonPanel4.Items.Add(Me.RibbonButton28)
        Me.RibbonPanel4.Text = StringLookup.Lookup(698422503)
        '
        'RibbonButton28
        '
        Me.RibbonButton28.Enabled = False
        Me.RibbonButton28.Image = CType(resources.GetObject(StringLookup.Lookup(698448533)), System.Drawing.Image)
        Me.RibbonButton28.SmallImage = ImageResources.GetImage049()
        Me.RibbonButton28.Text = StringLookup.Lookup(698448631)
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ButtonMoreVisible = False
        Me.RibbonPanel5.Items.Add(Me.RibbonButtonLockWorkspace)
        Me.RibbonPanel5.Items.Add(Me.RibbonButton30)
        Me.RibbonPanel5.Text = StringLookup.Lookup(698448577)
        '
        'RibbonButtonLockWorkspace
        '
        Me.RibbonButtonLockWorkspace.Checked = True
        Me.RibbonButtonLockWorkspace.CheckOnClick = True
        Me.RibbonButtonLockWorkspace.Image = ImageResources.GetImage036()
        Me.RibbonButtonLockWorkspace.SmallImage = ImageResources.GetImage035()
        Me.RibbonButtonLockWorkspace.Text = StringLookup.Lookup(698448597)
        Me.RibbonButtonLockWorkspace.ToolTip = StringLookup.Lookup(698449197)
        '
        'RibbonButton30
        '
        Me.RibbonButton30.Image = ImageResources.GetImage052()
        Me.RibbonButton30.SmallImage = ImageResources.GetImage051()
        Me.RibbonButton30.Text = "Flip Horizontally"
        Me.RibbonButton30.ToolTip = StringLookup.Lookup(698449155)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MainContainer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 142)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(904, 359)
        Me.Panel1.TabIndex = 16
        '
        'tbImageSize
        '
        Me.tbImageSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbImageSize.AutoSize = False
        Me.tbImageSize.BackColor = System.Drawing.SystemColors.Window
        Me.tbImageSize.LargeChange = 40
        Me.tbImageSize.Location = New System.Drawing.Point(790, 505)
        Me.tbImageSize.Maximum = 280
        Me.tbImageSize.Minimum = 40
        Me.tbImageSize.Name = "tbImageSize"
        Me.tbImageSize.Size = New System.Drawing.Size(104, 20)
        Me.tbImageSize.SmallChange = 5
        Me.tbImageSize.TabIndex = 17
        Me.tbImageSize.TabStop = False
        Me.tbImageSize.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbImageSize.Value = 160
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(787, 502)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 3)
        Me.Label1.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(787, 522)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 3)
        Me.Label2.TabIndex = 21
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox7.Image = ImageResources.GetImage085()
        Me.PictureBox7.Location = New System.Drawing.Point(886, 506)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabIndex = 19
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox6.Image = ImageResources.GetImage087()
        Me.PictureBox6.Location = New System.Drawing.Point(781, 506)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 18
        Me.PictureBox6.TabStop = False
        '
        'PhotoStamper
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(904, 525)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.tbImageSize)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(50, 50)
        Me.Name = "PhotoStamper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "PhotoStamper.Net Version 3.7.2.1"
        Me.MainContainer.ContentPanel.ResumeLayout(False)
        Me.MainContainer.TopToolStripPanel.ResumeLayout(False)
        Me.MainContainer.TopToolStripPanel.PerformLayout()
        Me.MainContainer.ResumeLayout(False)
        Me.MainContainer.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ThumbnailContextMenu.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.tbImageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
End Namespace
