Namespace PhotoStamper
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResizeWindow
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResizeWindow))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.RadioButtonArbtr = New System.Windows.Forms.RadioButton()
        Me.RadioButton640 = New System.Windows.Forms.RadioButton()
        Me.RadioButton320 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1024 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1600 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelUnits1 = New System.Windows.Forms.Label()
        Me.LabelUnits2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownHproc = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownWproc = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownHpix = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownWpix = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelSize = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownHproc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWproc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownHpix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownWpix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(276, 119)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider1.SetHelpKeyword(Me.Cancel_Button, "html\ActResize.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.Cancel_Button, System.Windows.Forms.HelpNavigator.Topic)
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.HelpProvider1.SetShowHelp(Me.Cancel_Button, True)
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HelpProvider1.SetHelpKeyword(Me.OK_Button, "html\ActResize.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.OK_Button, System.Windows.Forms.HelpNavigator.Topic)
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.HelpProvider1.SetShowHelp(Me.OK_Button, True)
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Resize"
        '
        'RadioButtonArbtr
        '
        Me.RadioButtonArbtr.AutoSize = True
        Me.RadioButtonArbtr.Checked = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButtonArbtr, "html\ActResize.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButtonArbtr, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButtonArbtr.Location = New System.Drawing.Point(17, 5)
        Me.RadioButtonArbtr.Name = "RadioButtonArbtr"
        Me.HelpProvider1.SetShowHelp(Me.RadioButtonArbtr, True)
        Me.RadioButtonArbtr.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonArbtr.TabIndex = 1
        Me.RadioButtonArbtr.TabStop = True
        Me.RadioButtonArbtr.Text = "Arbitrary"
        Me.RadioButtonArbtr.UseVisualStyleBackColor = True
        '
        'RadioButton640
        '
        Me.RadioButton640.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton640, "html\ActResize.htm#fizedSize")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton640, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton640.Location = New System.Drawing.Point(191, 65)
        Me.RadioButton640.Name = "RadioButton640"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton640, True)
        Me.RadioButton640.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton640.TabIndex = 2
        Me.RadioButton640.TabStop = True
        Me.RadioButton640.Text = "640 x 480 (VGA)"
        Me.RadioButton640.UseVisualStyleBackColor = True
        '
        'RadioButton320
        '
        Me.RadioButton320.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton320, "html\ActResize.htm#fizedSize")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton320, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton320.Location = New System.Drawing.Point(191, 91)
        Me.RadioButton320.Name = "RadioButton320"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton320, True)
        Me.RadioButton320.Size = New System.Drawing.Size(111, 17)
        Me.RadioButton320.TabIndex = 3
        Me.RadioButton320.TabStop = True
        Me.RadioButton320.Text = "320 x 240 (QVGA)"
        Me.RadioButton320.UseVisualStyleBackColor = True
        '
        'RadioButton1024
        '
        Me.RadioButton1024.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton1024, "html\ActResize.htm#fizedSize")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton1024, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton1024.Location = New System.Drawing.Point(191, 39)
        Me.RadioButton1024.Name = "RadioButton1024"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1024, True)
        Me.RadioButton1024.Size = New System.Drawing.Size(116, 17)
        Me.RadioButton1024.TabIndex = 5
        Me.RadioButton1024.TabStop = True
        Me.RadioButton1024.Text = "1024 x 768 (SVGA)"
        Me.RadioButton1024.UseVisualStyleBackColor = True
        '
        'RadioButton1600
        '
        Me.RadioButton1600.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.RadioButton1600, "html\ActResize.htm#fizedSize")
        Me.HelpProvider1.SetHelpNavigator(Me.RadioButton1600, System.Windows.Forms.HelpNavigator.Topic)
        Me.RadioButton1600.Location = New System.Drawing.Point(191, 13)
        Me.RadioButton1600.Name = "RadioButton1600"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1600, True)
        Me.RadioButton1600.Size = New System.Drawing.Size(115, 17)
        Me.RadioButton1600.TabIndex = 6
        Me.RadioButton1600.TabStop = True
        Me.RadioButton1600.Text = "1600 x 1200 (XGA)"
        Me.RadioButton1600.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.ComboBox1, "html\ActResize.htm#unit")
        Me.HelpProvider1.SetHelpNavigator(Me.ComboBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.ComboBox1.Items.AddRange(New Object() {"pixels", "%"})
        Me.ComboBox1.Location = New System.Drawing.Point(61, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.HelpProvider1.SetShowHelp(Me.ComboBox1, True)
        Me.ComboBox1.Size = New System.Drawing.Size(55, 21)
        Me.ComboBox1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.Label1, "html\ActResize.htm#unit")
        Me.HelpProvider1.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(29, 27)
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Unit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.Label2, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.Label2, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label2.Location = New System.Drawing.Point(20, 54)
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, True)
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Width"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.Label3, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.Label3, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label3.Location = New System.Drawing.Point(17, 80)
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, True)
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Height"
        '
        'LabelUnits1
        '
        Me.LabelUnits1.AutoSize = True
        Me.LabelUnits1.Location = New System.Drawing.Point(119, 54)
        Me.LabelUnits1.Name = "LabelUnits1"
        Me.LabelUnits1.Size = New System.Drawing.Size(0, 13)
        Me.LabelUnits1.TabIndex = 15
        '
        'LabelUnits2
        '
        Me.LabelUnits2.AutoSize = True
        Me.LabelUnits2.Location = New System.Drawing.Point(119, 80)
        Me.LabelUnits2.Name = "LabelUnits2"
        Me.LabelUnits2.Size = New System.Drawing.Size(0, 13)
        Me.LabelUnits2.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NumericUpDownHproc)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownWproc)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownHpix)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownWpix)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.LabelUnits2)
        Me.GroupBox1.Controls.Add(Me.LabelUnits1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 105)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'NumericUpDownHproc
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NumericUpDownHproc, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.NumericUpDownHproc, System.Windows.Forms.HelpNavigator.Topic)
        Me.NumericUpDownHproc.Location = New System.Drawing.Point(61, 77)
        Me.NumericUpDownHproc.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDownHproc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownHproc.Name = "NumericUpDownHproc"
        Me.HelpProvider1.SetShowHelp(Me.NumericUpDownHproc, True)
        Me.NumericUpDownHproc.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDownHproc.TabIndex = 22
        Me.NumericUpDownHproc.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownHproc.Visible = False
        '
        'NumericUpDownWproc
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NumericUpDownWproc, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.NumericUpDownWproc, System.Windows.Forms.HelpNavigator.Topic)
        Me.NumericUpDownWproc.Location = New System.Drawing.Point(61, 51)
        Me.NumericUpDownWproc.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDownWproc.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWproc.Name = "NumericUpDownWproc"
        Me.HelpProvider1.SetShowHelp(Me.NumericUpDownWproc, True)
        Me.NumericUpDownWproc.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDownWproc.TabIndex = 22
        Me.NumericUpDownWproc.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDownWproc.Visible = False
        '
        'NumericUpDownHpix
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NumericUpDownHpix, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.NumericUpDownHpix, System.Windows.Forms.HelpNavigator.Topic)
        Me.NumericUpDownHpix.Location = New System.Drawing.Point(61, 77)
        Me.NumericUpDownHpix.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownHpix.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownHpix.Name = "NumericUpDownHpix"
        Me.HelpProvider1.SetShowHelp(Me.NumericUpDownHpix, True)
        Me.NumericUpDownHpix.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDownHpix.TabIndex = 21
        Me.NumericUpDownHpix.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownWpix
        '
        Me.HelpProvider1.SetHelpKeyword(Me.NumericUpDownWpix, "html\ActResize.htm#size")
        Me.HelpProvider1.SetHelpNavigator(Me.NumericUpDownWpix, System.Windows.Forms.HelpNavigator.Topic)
        Me.NumericUpDownWpix.Location = New System.Drawing.Point(61, 51)
        Me.NumericUpDownWpix.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownWpix.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownWpix.Name = "NumericUpDownWpix"
        Me.HelpProvider1.SetShowHelp(Me.NumericUpDownWpix, True)
        Me.NumericUpDownWpix.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDownWpix.TabIndex = 18
        Me.NumericUpDownWpix.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpProvider1.SetHelpKeyword(Me.PictureBox1, "html\ActResize.htm#constrain")
        Me.HelpProvider1.SetHelpNavigator(Me.PictureBox1, System.Windows.Forms.HelpNavigator.Topic)
        Me.PictureBox1.Image = My.Resources.Resources.lock
        Me.PictureBox1.Location = New System.Drawing.Point(5, 65)
        Me.PictureBox1.Name = "PictureBox1"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox1, True)
        Me.PictureBox1.Size = New System.Drawing.Size(23, 16)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Constrain Proportions")
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(32, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(64, 45)
        Me.Panel2.TabIndex = 20
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me.Panel1, "html\ActResize.htm#constrain")
        Me.HelpProvider1.SetHelpNavigator(Me.Panel1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Panel1.Location = New System.Drawing.Point(11, 59)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, True)
        Me.Panel1.Size = New System.Drawing.Size(64, 29)
        Me.Panel1.TabIndex = 19
        '
        'LabelSize
        '
        Me.LabelSize.AutoSize = True
        Me.HelpProvider1.SetHelpKeyword(Me.LabelSize, "html\ActResize.htm#newSize")
        Me.HelpProvider1.SetHelpNavigator(Me.LabelSize, System.Windows.Forms.HelpNavigator.Topic)
        Me.LabelSize.Location = New System.Drawing.Point(14, 127)
        Me.LabelSize.Name = "LabelSize"
        Me.HelpProvider1.SetShowHelp(Me.LabelSize, True)
        Me.LabelSize.Size = New System.Drawing.Size(0, 13)
        Me.LabelSize.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.LabelSize, "New Size")
        '
        'ToolTip1
        '
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "PhotoStamper.chm"
        '
        'PictureBox2
        '
        Me.HelpProvider1.SetHelpKeyword(Me.PictureBox2, "html\ActResize.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.PictureBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.PictureBox2.Image = My.Resources.Resources.ResizeCanvas
        Me.PictureBox2.Location = New System.Drawing.Point(322, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.HelpProvider1.SetShowHelp(Me.PictureBox2, True)
        Me.PictureBox2.Size = New System.Drawing.Size(95, 95)
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'ResizeWindow
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(429, 156)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.LabelSize)
        Me.Controls.Add(Me.RadioButtonArbtr)
        Me.Controls.Add(Me.RadioButton1600)
        Me.Controls.Add(Me.RadioButton640)
        Me.Controls.Add(Me.RadioButton1024)
        Me.Controls.Add(Me.RadioButton320)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "html\ActResize.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ResizeWindow"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resize"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownHproc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWproc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownHpix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownWpix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RadioButtonArbtr As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton640 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton320 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1024 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1600 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelUnits1 As System.Windows.Forms.Label
    Friend WithEvents LabelUnits2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDownWpix As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownHpix As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelSize As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents NumericUpDownWproc As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownHproc As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
End Namespace
