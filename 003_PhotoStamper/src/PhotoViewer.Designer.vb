Partial Public NotInheritable Class PhotoViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainContextMenu As ContextMenuStrip
    Friend WithEvents ContinueMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExifMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Rotate2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RotateContextMenu As ContextMenuStrip
    Friend WithEvents Rotate90MenuItem As ToolStripMenuItem
    Friend WithEvents Rotate270MenuItem As ToolStripMenuItem
    Friend WithEvents Rotate180ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Separator1 As ToolStripSeparator
    Friend WithEvents Separator2 As ToolStripSeparator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageBox As PictureBox
    Friend WithEvents SlideTimer As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PhotoViewer))
        Me.SlideTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContinueMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rotate2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotateContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Rotate90MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rotate270MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rotate180ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExifMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageBox = New System.Windows.Forms.PictureBox()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainContextMenu.SuspendLayout()
        Me.RotateContextMenu.SuspendLayout()
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainContextMenu
        '
        Me.MainContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinueMenuItem, Me.Separator1, Me.Rotate2ToolStripMenuItem, Me.ExifMenuItem, Me.DeleteToolStripMenuItem, Me.Separator2, Me.ExitToolStripMenuItem})
        Me.MainContextMenu.Name = "ContextMenuStrip1"
        Me.MainContextMenu.Size = New System.Drawing.Size(153, 148)
        '
        'ContinueMenuItem
        '
        Me.ContinueMenuItem.Image = CType(ImageResources.GetImage070(), System.Drawing.Image)
        Me.ContinueMenuItem.Name = "ContinueToolStripMenuItem"
        Me.ContinueMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ContinueMenuItem.Text = "Continue"
        '
        'Rotate2ToolStripMenuItem
        '
        Me.Rotate2ToolStripMenuItem.DropDown = Me.RotateContextMenu
        Me.Rotate2ToolStripMenuItem.Name = "Rotate2ToolStripMenuItem"
        Me.Rotate2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Rotate2ToolStripMenuItem.Text = "Rotate Image"
        '
        'RotateContextMenu
        '
        Me.RotateContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Rotate90MenuItem, Me.Rotate270MenuItem, Me.Rotate180ToolStripMenuItem})
        Me.RotateContextMenu.Name = "ContextMenuStripRotate"
        Me.RotateContextMenu.Size = New System.Drawing.Size(163, 70)
        '
        'Rotate90MenuItem
        '
        Me.Rotate90MenuItem.Image = CType(ImageResources.GetImage062(), System.Drawing.Image)
        Me.Rotate90MenuItem.Name = "Rotate90ToolStripMenuItem"
        Me.Rotate90MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.Rotate90MenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rotate90MenuItem.Text = "Rotate 90°"
        Me.Rotate90MenuItem.ToolTipText = "Rotate Picture 90°"
        '
        'Rotate270MenuItem
        '
        Me.Rotate270MenuItem.Image = CType(ImageResources.GetImage058(), System.Drawing.Image)
        Me.Rotate270MenuItem.Name = "Rotate270ToolStripMenuItem"
        Me.Rotate270MenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.Rotate270MenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rotate270MenuItem.Text = "Rotate 270°"
        Me.Rotate270MenuItem.ToolTipText = "Rotate Picture 90°"
        '
        'Rotate180ToolStripMenuItem
        '
        Me.Rotate180ToolStripMenuItem.Image = CType(ImageResources.GetImage060(), System.Drawing.Image)
        Me.Rotate180ToolStripMenuItem.Name = "Rotate180ToolStripMenuItem"
        Me.Rotate180ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.Rotate180ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rotate180ToolStripMenuItem.Text = "Rotate 180°"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(ImageResources.GetImage015(), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ExifMenuItem
        '
        Me.ExifMenuItem.Image = CType(ImageResources.GetImage010(), System.Drawing.Image)
        Me.ExifMenuItem.Name = "ExifDataToolStripMenuItem"
        Me.ExifMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExifMenuItem.Text = "Exif Data..."
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(ImageResources.GetImage008(), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ImageBox
        '
        Me.ImageBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageBox.Location = New System.Drawing.Point(0, 0)
        Me.ImageBox.Name = "PictureBox1"
        Me.ImageBox.Size = New System.Drawing.Size(292, 273)
        Me.ImageBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImageBox.TabIndex = 0
        Me.ImageBox.TabStop = False
        '
        'Separator1
        '
        Me.Separator1.Name = "ToolStripSeparator1"
        Me.Separator1.Size = New System.Drawing.Size(149, 6)
        '
        'Separator2
        '
        Me.Separator2.Name = "ToolStripSeparator2"
        Me.Separator2.Size = New System.Drawing.Size(149, 6)
        '
        'PhotoViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.ContextMenuStrip = Me.MainContextMenu
        Me.Controls.Add(Me.ImageBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Press escape to port to previous screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainContextMenu.ResumeLayout(False)
        Me.RotateContextMenu.ResumeLayout(False)
        CType(Me.ImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
