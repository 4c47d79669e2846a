' Shows a registration dialog in which the user either enters a product key or starts a payment,
' and stores the name and key in the local-machine registry. The constructor loads any stored name
' and key, makes the fields read-only when the key cannot be opened for writing or a Lock value is
' set, and fills in the personal code. The radio button switches between key entry and the payment
' buttons through swap, and the text handlers enable buttons only for non-empty trimmed text. On
' close, every result except Cancel writes the name and key back.
Namespace PhotoStamper
Public Class RegistrationWindow

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The OK result is set before Close so that FormClosed sees a result other than Cancel and
        ' saves both values.
        DialogResult = DialogResult.OK

        Me.Close()
        MessageBox.Show(Me, "The program needs to be restarted in order for the Product Key to take effect", "Registration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ButtonRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPayPal.Click
        Dim newWindow As New PaymentWindowPayPal(Me.TextBoxUserName.Text.Trim(), Me.TextBoxPersonalCode.Text.Trim())
        newWindow.ShowDialog()
        ' The Yes result comes after the payment window returns, so FormClosed still saves the
        ' entered user name.
        DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub RadioButtonEnter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonEnter.CheckedChanged
        swap()
    End Sub

    ''' <summary>
    ''' Key-entry controls and payment buttons are always shown opposite to each other, and focus
    ''' moves to the field the chosen mode needs first.
    ''' </summary>
    Private Sub swap()
        Label6.Visible = RadioButtonEnter.Checked
        TextBoxProductKey.Visible = RadioButtonEnter.Checked
        OK_Button.Visible = RadioButtonEnter.Checked
        ButtonPayPal.Visible = Not RadioButtonEnter.Checked
        ButtonCreditCard.Visible = Not RadioButtonEnter.Checked
        If RadioButtonEnter.Checked = True Then
            TextBoxProductKey.Focus()
        Else
            Me.TextBoxUserName.Focus()
        End If
    End Sub

    Sub New(ByVal show As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.ShowInTaskbar = show
        ' Check if we have MachineKey right which allows Edit
        Try
            ' Write access is only probed here. An exception from opening or closing leaves both
            ' text boxes read-only.
            Dim keyMachine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(machineRegKey, True)
            keyMachine.Close()
        Catch ex As Exception
            TextBoxUserName.ReadOnly = True
            TextBoxProductKey.ReadOnly = True
        End Try
        Try
            Dim keyMachine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(machineRegKey)
            If keyMachine IsNot Nothing Then
                Dim name As Object = keyMachine.GetValue("Name")
                Dim pcode As Object = keyMachine.GetValue("Key")
                Dim lock As Object = keyMachine.GetValue("Lock")
                If name IsNot Nothing Then
                    TextBoxUserName.Text = name
                End If
                If pcode IsNot Nothing Then
                    TextBoxProductKey.Text = pcode
                End If
                ' Lock is converted implicitly to Boolean, and a true value locks both fields.
                If Not lock Is Nothing AndAlso lock Then
                    TextBoxUserName.ReadOnly = True
                    TextBoxProductKey.ReadOnly = True
                End If
            End If
        Catch ex As Exception

        End Try

        TextBoxPersonalCode.Text = RegAPI.getPersonalCode
        ' This call sets the initial button states even when loading put no text into the boxes.
        TextBoxUserName_TextChanged(Nothing, Nothing)

        TextBoxUserName.Focus()
        ' A stored name opens the dialog in key-entry mode. swap is called directly because
        ' CheckedChanged does not fire if the radio button was already checked.
        If TextBoxUserName.Text.Length > 0 Then
            RadioButtonEnter.Checked = True
            swap()
        End If
    End Sub

    Private Sub TextBoxUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxUserName.TextChanged
        Dim username As Boolean = TextBoxUserName.Text.Trim().Length > 0
        ButtonPayPal.Enabled = username
        ButtonCreditCard.Enabled = username
        ' OK needs both values. For example, a name of only spaces trims to empty and disables all
        ' three buttons.
        OK_Button.Enabled = username AndAlso TextBoxProductKey.Text.Trim().Length > 0
    End Sub

    Private Sub TextBoxProductKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxProductKey.TextChanged
        Dim productkey As Boolean = TextBoxProductKey.Text.Trim().Length > 0
        OK_Button.Enabled = productkey AndAlso TextBoxUserName.Text.Trim().Length > 0
    End Sub

    Private Sub RegistrationWindow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Only a Cancel result skips saving. Closing through the title bar with ShowDialog also
        ' gives Cancel.
        If DialogResult <> DialogResult.Cancel Then
            Try
                ' CreateSubKey opens the key for writing or creates it. Empty trimmed values leave
                ' existing entries untouched, and any exception is swallowed so that closing
                ' cannot fail.
                Dim keyMachine As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(machineRegKey)
                If keyMachine IsNot Nothing Then
                    If TextBoxUserName.Text.Trim().Length > 0 Then
                        keyMachine.SetValue("Name", TextBoxUserName.Text.Trim())
                    End If
                    If TextBoxProductKey.Text.Trim().Length > 0 Then
                        keyMachine.SetValue("Key", TextBoxProductKey.Text.Trim())
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ButtonCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCreditCard.Click
        ' This follows the same path as the PayPal button, differing only in which payment window
        ' opens.
        Dim newWindow As New PaymentWindowCreditCard(Me.TextBoxUserName.Text.Trim(), Me.TextBoxPersonalCode.Text.Trim())
        newWindow.ShowDialog()
        DialogResult = DialogResult.Yes
        Me.Close()
    End Sub
End Class
End Namespace
