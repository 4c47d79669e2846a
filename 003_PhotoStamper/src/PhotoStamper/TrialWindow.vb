' Dialog that tells the user how many trial days remain or that the trial has ended, and reports
' the pressed button to its caller through DialogResult.
Namespace PhotoStamper
Public Class TrialWindow
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Sub New(ByVal DaysLeft As Integer)
        InitializeComponent()
        Text = objPhotoStamper.Text

        ' Zero still counts as an active trial, so DaysLeft 0 shows "expire in 0 days"; only a
        ' negative count takes the expired branch.
        If DaysLeft > -1 Then
            Label1.Text = "Your trial period will expire in " & CStr(DaysLeft) & " days." & vbCr & "You have to register in order to use the program after this period."
        Else
            Label1.Text = "Your trial period has expired." & vbCr & "You have to register in order to use the program."
            ' Once expired, the Cancel button can no longer return Cancel, leaving OK as the
            ' button to press.
            Cancel_Button.Enabled = False
        End If
    End Sub
End Class
End Namespace
