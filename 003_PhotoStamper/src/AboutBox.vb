''' <summary>
''' Dialog whose label shows either a message built around a day count or, when the count is
''' negative, a fixed message; each button closes it with its own result, OK, Cancel or Yes, for the
''' caller to act on.
''' </summary>
Public NotInheritable Class AboutBox

    Sub New(ByVal aDaysLeft As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = PhotoStamper.PhotoStamper.objPhotoStamper.Text
        ' Any value of -1 or less takes the second message and disables Cancel.
        If aDaysLeft > -1 Then
            Me.Label1.Text = StringLookup.Lookup(698438411) & aDaysLeft & StringLookup.Lookup(698438515) & Environment.NewLine & Environment.NewLine & StringLookup.Lookup(698438464)
        Else
            Me.Label1.Text = StringLookup.Lookup(698438538) & Environment.NewLine & Environment.NewLine & StringLookup.Lookup(698438647)
            Me.Cancel_Button.Enabled = False
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Key_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Key_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

End Class
