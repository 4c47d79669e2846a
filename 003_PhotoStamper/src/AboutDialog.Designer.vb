<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutDialog))
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.DescriptionBox = New System.Windows.Forms.RichTextBox()
        Me.LinkButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(240, 172)
        Me.CloseButton.Name = StringLookup.Lookup(698429696)
        Me.CloseButton.Size = New System.Drawing.Size(66, 35)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = StringLookup.Lookup(698429718)
        '
        'DescriptionBox
        '
        Me.DescriptionBox.BackColor = System.Drawing.SystemColors.Control
        Me.DescriptionBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DescriptionBox.Location = New System.Drawing.Point(12, 12)
        Me.DescriptionBox.Name = StringLookup.Lookup(698429749)
        Me.DescriptionBox.ReadOnly = True
        Me.DescriptionBox.Size = New System.Drawing.Size(411, 157)
        Me.DescriptionBox.TabIndex = 11
        Me.DescriptionBox.Text = resources.GetString(StringLookup.Lookup(698425107))
        '
        'LinkButton
        '
        Me.LinkButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkButton.Location = New System.Drawing.Point(126, 172)
        Me.LinkButton.Name = StringLookup.Lookup(698432060)
        Me.LinkButton.Size = New System.Drawing.Size(66, 35)
        Me.LinkButton.TabIndex = 12
        Me.LinkButton.Text = StringLookup.Lookup(698425195)
        '
        'AboutDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 219)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.LinkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject(StringLookup.Lookup(698429815)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringLookup.Lookup(698425210)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringLookup.Lookup(698425176)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents DescriptionBox As System.Windows.Forms.RichTextBox
    Friend WithEvents LinkButton As System.Windows.Forms.Button
End Class
