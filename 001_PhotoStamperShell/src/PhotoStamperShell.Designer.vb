<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhotoStamperShell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PhotoStamperShell))
        Me.CheckBoxShellEditJPEG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShellViewJPEG = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShellFolder = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonRestoreDefaults = New System.Windows.Forms.Button()
        Me.ButtonApply = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBoxShellEditJPEG
        '
        Me.CheckBoxShellEditJPEG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBoxShellEditJPEG, "html\OptionsShell.htm#shellEdit")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBoxShellEditJPEG, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBoxShellEditJPEG.Location = New System.Drawing.Point(11, 67)
        Me.CheckBoxShellEditJPEG.Name = "CheckBoxShellEditJPEG"
        Me.HelpProvider1.SetShowHelp(Me.CheckBoxShellEditJPEG, True)
        Me.CheckBoxShellEditJPEG.Size = New System.Drawing.Size(377, 24)
        Me.CheckBoxShellEditJPEG.TabIndex = 105
        Me.CheckBoxShellEditJPEG.Text = "Edit JPEG Images with Photo Stamper"
        '
        'CheckBoxShellViewJPEG
        '
        Me.CheckBoxShellViewJPEG.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBoxShellViewJPEG, "html\OptionsShell.htm#shellView")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBoxShellViewJPEG, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBoxShellViewJPEG.Location = New System.Drawing.Point(11, 38)
        Me.CheckBoxShellViewJPEG.Name = "CheckBoxShellViewJPEG"
        Me.HelpProvider1.SetShowHelp(Me.CheckBoxShellViewJPEG, True)
        Me.CheckBoxShellViewJPEG.Size = New System.Drawing.Size(377, 24)
        Me.CheckBoxShellViewJPEG.TabIndex = 103
        Me.CheckBoxShellViewJPEG.Text = "Add 'View with Photo Stamper' menu option for JPEG Images"
        '
        'CheckBoxShellFolder
        '
        Me.CheckBoxShellFolder.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpProvider1.SetHelpKeyword(Me.CheckBoxShellFolder, "html\OptionsShell.htm#shellFolder")
        Me.HelpProvider1.SetHelpNavigator(Me.CheckBoxShellFolder, System.Windows.Forms.HelpNavigator.Topic)
        Me.CheckBoxShellFolder.Location = New System.Drawing.Point(11, 9)
        Me.CheckBoxShellFolder.Name = "CheckBoxShellFolder"
        Me.HelpProvider1.SetShowHelp(Me.CheckBoxShellFolder, True)
        Me.CheckBoxShellFolder.Size = New System.Drawing.Size(377, 24)
        Me.CheckBoxShellFolder.TabIndex = 102
        Me.CheckBoxShellFolder.Text = "Add 'Browse with Photo Stamper' menu option for folders and drives"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonRestoreDefaults, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonApply, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ButtonCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(28, 118)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(345, 34)
        Me.TableLayoutPanel1.TabIndex = 106
        '
        'ButtonOK
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ButtonOK, "html\OptionsGeneral.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ButtonOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonOK.Location = New System.Drawing.Point(3, 3)
        Me.ButtonOK.Name = "ButtonOK"
        Me.HelpProvider1.SetShowHelp(Me.ButtonOK, True)
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 80
        Me.ButtonOK.Text = "OK"
        '
        'ButtonRestoreDefaults
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ButtonRestoreDefaults, "html\OptionsGeneral.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ButtonRestoreDefaults, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonRestoreDefaults.Location = New System.Drawing.Point(246, 3)
        Me.ButtonRestoreDefaults.Name = "ButtonRestoreDefaults"
        Me.HelpProvider1.SetShowHelp(Me.ButtonRestoreDefaults, True)
        Me.ButtonRestoreDefaults.Size = New System.Drawing.Size(96, 23)
        Me.ButtonRestoreDefaults.TabIndex = 83
        Me.ButtonRestoreDefaults.Text = "Restore defaults"
        '
        'ButtonApply
        '
        Me.HelpProvider1.SetHelpKeyword(Me.ButtonApply, "html\OptionsGeneral.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ButtonApply, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonApply.Location = New System.Drawing.Point(165, 3)
        Me.ButtonApply.Name = "ButtonApply"
        Me.HelpProvider1.SetShowHelp(Me.ButtonApply, True)
        Me.ButtonApply.Size = New System.Drawing.Size(75, 23)
        Me.ButtonApply.TabIndex = 82
        Me.ButtonApply.Text = "Apply"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.HelpProvider1.SetHelpKeyword(Me.ButtonCancel, "html\OptionsGeneral.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.ButtonCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.ButtonCancel.Location = New System.Drawing.Point(84, 3)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.HelpProvider1.SetShowHelp(Me.ButtonCancel, True)
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 81
        Me.ButtonCancel.Text = "Cancel"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "PhotoStamper.chm"
        '
        'PhotoStamperShell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(400, 154)
        Me.Controls.Add(Me.CheckBoxShellEditJPEG)
        Me.Controls.Add(Me.CheckBoxShellViewJPEG)
        Me.Controls.Add(Me.CheckBoxShellFolder)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PhotoStamperShell"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shell Integration"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBoxShellEditJPEG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShellViewJPEG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShellFolder As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonApply As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
