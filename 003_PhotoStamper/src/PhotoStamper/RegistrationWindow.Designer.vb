Namespace PhotoStamper
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationWindow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistrationWindow))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.RadioButtonRequest = New System.Windows.Forms.RadioButton
        Me.RadioButtonEnter = New System.Windows.Forms.RadioButton
        Me.TextBoxPersonalCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxUserName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxProductKey = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonPayPal = New System.Windows.Forms.Button
        Me.ButtonCreditCard = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(656, 235)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(57, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Update"
        Me.OK_Button.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(719, 235)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(57, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'RadioButtonRequest
        '
        Me.RadioButtonRequest.AutoSize = True
        Me.RadioButtonRequest.Checked = True
        Me.RadioButtonRequest.Location = New System.Drawing.Point(13, 13)
        Me.RadioButtonRequest.Name = "RadioButtonRequest"
        Me.RadioButtonRequest.Size = New System.Drawing.Size(126, 17)
        Me.RadioButtonRequest.TabIndex = 1
        Me.RadioButtonRequest.TabStop = True
        Me.RadioButtonRequest.Text = "Request Product Key"
        Me.RadioButtonRequest.UseVisualStyleBackColor = True
        '
        'RadioButtonEnter
        '
        Me.RadioButtonEnter.AutoSize = True
        Me.RadioButtonEnter.Location = New System.Drawing.Point(13, 37)
        Me.RadioButtonEnter.Name = "RadioButtonEnter"
        Me.RadioButtonEnter.Size = New System.Drawing.Size(111, 17)
        Me.RadioButtonEnter.TabIndex = 2
        Me.RadioButtonEnter.Text = "Enter Product Key"
        Me.RadioButtonEnter.UseVisualStyleBackColor = True
        '
        'TextBoxPersonalCode
        '
        Me.TextBoxPersonalCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPersonalCode.Location = New System.Drawing.Point(13, 86)
        Me.TextBoxPersonalCode.Name = "TextBoxPersonalCode"
        Me.TextBoxPersonalCode.ReadOnly = True
        Me.TextBoxPersonalCode.Size = New System.Drawing.Size(763, 20)
        Me.TextBoxPersonalCode.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Personal Code"
        '
        'TextBoxUserName
        '
        Me.TextBoxUserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxUserName.Location = New System.Drawing.Point(13, 138)
        Me.TextBoxUserName.Name = "TextBoxUserName"
        Me.TextBoxUserName.Size = New System.Drawing.Size(763, 20)
        Me.TextBoxUserName.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "User Name"
        '
        'TextBoxProductKey
        '
        Me.TextBoxProductKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxProductKey.Location = New System.Drawing.Point(13, 190)
        Me.TextBoxProductKey.Name = "TextBoxProductKey"
        Me.TextBoxProductKey.Size = New System.Drawing.Size(763, 20)
        Me.TextBoxProductKey.TabIndex = 13
        Me.TextBoxProductKey.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Product Key"
        Me.Label6.Visible = False
        '
        'ButtonPayPal
        '
        Me.ButtonPayPal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPayPal.Location = New System.Drawing.Point(637, 235)
        Me.ButtonPayPal.Name = "ButtonPayPal"
        Me.ButtonPayPal.Size = New System.Drawing.Size(76, 23)
        Me.ButtonPayPal.TabIndex = 15
        Me.ButtonPayPal.Text = "Use PayPal"
        '
        'ButtonCreditCard
        '
        Me.ButtonCreditCard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCreditCard.Location = New System.Drawing.Point(528, 235)
        Me.ButtonCreditCard.Name = "ButtonCreditCard"
        Me.ButtonCreditCard.Size = New System.Drawing.Size(103, 23)
        Me.ButtonCreditCard.TabIndex = 16
        Me.ButtonCreditCard.Text = "Use Credit Card"
        '
        'RegistrationWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(791, 279)
        Me.Controls.Add(Me.ButtonCreditCard)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.TextBoxProductKey)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxUserName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxPersonalCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButtonEnter)
        Me.Controls.Add(Me.RadioButtonRequest)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ButtonPayPal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegistrationWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents RadioButtonRequest As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEnter As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxPersonalCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxProductKey As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonPayPal As System.Windows.Forms.Button
    Friend WithEvents ButtonCreditCard As System.Windows.Forms.Button
End Class
End Namespace
