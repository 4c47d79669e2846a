Partial Public Class Viewer
	Inherits Form

	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ContinueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ExploreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Viewer))
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ContinueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.ExploreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.ContextMenuStrip1.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinueToolStripMenuItem, Me.ExitToolStripMenuItem, Me.ToolStripSeparator1, Me.ExploreToolStripMenuItem, Me.ToolStripSeparator2, Me.DeleteToolStripMenuItem})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(155, 104)
		'
		'ContinueToolStripMenuItem
		'
		Me.ContinueToolStripMenuItem.Name = "ContinueToolStripMenuItem"
		Me.ContinueToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.ContinueToolStripMenuItem.Text = "Continue"
		'
		'ExitToolStripMenuItem
		'
		Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
		Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.ExitToolStripMenuItem.Text = "Exit"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
		'
		'ExploreToolStripMenuItem
		'
		Me.ExploreToolStripMenuItem.Name = "ExploreToolStripMenuItem"
		Me.ExploreToolStripMenuItem.ShortcutKeyDisplayString = "Enter"
		Me.ExploreToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.ExploreToolStripMenuItem.Text = "Show in Explorer"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(151, 6)
		'
		'DeleteToolStripMenuItem
		'
		Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
		Me.DeleteToolStripMenuItem.ShortcutKeyDisplayString = "Del"
		Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
		Me.DeleteToolStripMenuItem.Text = "Delete to RecycleBin"
		'
		'PictureBox1
		'
		Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(292, 273)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'Viewer
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.Black
		Me.ClientSize = New System.Drawing.Size(292, 273)
		Me.ContextMenuStrip = Me.ContextMenuStrip1
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Viewer"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Photo Stamper  JPG Image Viewer"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.ContextMenuStrip1.ResumeLayout(False)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class
