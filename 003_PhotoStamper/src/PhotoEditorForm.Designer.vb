Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhotoEditorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(PhotoEditorForm))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStripButtonCancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCrop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonUndo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonEllipse = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRectangle = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonLasso = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Window
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.HelpProvider1.SetHelpKeyword(Me.ToolStrip1, "Annotation_form")
        Me.HelpProvider1.SetHelpNavigator(Me.ToolStrip1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel8, Me.ToolStripLabel7, Me.ToolStripButtonCancel, Me.ToolStripSeparator2, Me.ToolStripButtonCrop, Me.ToolStripSeparator4, Me.ToolStripButtonUndo, Me.ToolStripSeparator1, Me.ToolStripButtonEllipse, Me.ToolStripButtonRectangle, Me.ToolStripButtonLasso})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 312)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me.ToolStrip1, True)
        Me.ToolStrip1.Size = New System.Drawing.Size(467, 25)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ToolStripLabel8.Margin = New System.Windows.Forms.Padding(-6, 6, 0, 0)
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(9, 19)
        Me.ToolStripLabel8.Text = "|"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ToolStripLabel7.Margin = New System.Windows.Forms.Padding(-6, 6, 0, 0)
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(9, 19)
        Me.ToolStripLabel7.Text = "|"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider1.SetHelpKeyword(Me.Panel1, "Annotation_form")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(467, 312)
        Me.Panel1.TabIndex = 8
        Me.HelpProvider1.HelpNamespace = "help.chm"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.HelpProvider1.SetHelpKeyword(Me.PictureBox1, "Annotation_form")
        Me.HelpProvider1.SetHelpNavigator(Me.PictureBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, True)
        Me.PictureBox1.Size = New System.Drawing.Size(392, 195)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'ToolStripButtonCancel
        '
        Me.ToolStripButtonCancel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonCancel.AutoToolTip = False
        Me.ToolStripButtonCancel.Image = ImageResources.GetImage008()
        Me.ToolStripButtonCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCancel.Name = "ToolStripButtonCancel"
        Me.ToolStripButtonCancel.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripButtonCancel.Text = "&Save..."
        '
        'ToolStripButtonCrop
        '
        Me.ToolStripButtonCrop.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonCrop.AutoToolTip = False
        Me.ToolStripButtonCrop.Image = ImageResources.GetImage003()
        Me.ToolStripButtonCrop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCrop.Name = "ToolStripButtonCrop"
        Me.ToolStripButtonCrop.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButtonCrop.Text = "Cr&op"
        '
        'ToolStripButtonUndo
        '
        Me.ToolStripButtonUndo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonUndo.Image = ImageResources.GetImage081()
        Me.ToolStripButtonUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonUndo.Name = "ToolStripButtonUndo"
        Me.ToolStripButtonUndo.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButtonUndo.Text = "&Undo"
        Me.ToolStripButtonUndo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripButtonEllipse
        '
        Me.ToolStripButtonEllipse.Checked = True
        Me.ToolStripButtonEllipse.CheckOnClick = True
        Me.ToolStripButtonEllipse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButtonEllipse.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEllipse.Image = ImageResources.GetImage014()
        Me.ToolStripButtonEllipse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEllipse.Name = "ToolStripButtonEllipse"
        Me.ToolStripButtonEllipse.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonEllipse.Text = "E"
        Me.ToolStripButtonEllipse.ToolTipText = "Ellipse"
        '
        'ToolStripButtonRectangle
        '
        Me.ToolStripButtonRectangle.CheckOnClick = True
        Me.ToolStripButtonRectangle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRectangle.Image = ImageResources.GetImage046()
        Me.ToolStripButtonRectangle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRectangle.Name = "ToolStripButtonRectangle"
        Me.ToolStripButtonRectangle.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRectangle.Text = "E"
        Me.ToolStripButtonRectangle.ToolTipText = "Rectangle"
        '
        'ToolStripButtonLasso
        '
        Me.ToolStripButtonLasso.CheckOnClick = True
        Me.ToolStripButtonLasso.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonLasso.Image = ImageResources.GetImage023()
        Me.ToolStripButtonLasso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLasso.Name = "ToolStripButtonLasso"
        Me.ToolStripButtonLasso.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonLasso.Text = "E"
        Me.ToolStripButtonLasso.ToolTipText = "Lasso"
        '
        'PhotoEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 337)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Annotation_form")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(260, 38)
        Me.Name = "AnnotationForm"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PhotoStamper Annotation"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel8 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButtonCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCrop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonEllipse As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRectangle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonLasso As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
