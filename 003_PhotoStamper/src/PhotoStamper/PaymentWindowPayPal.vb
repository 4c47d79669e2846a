' Shows a second payment dialog with the same pair of strings: clicking the picture opens a
' formatted link through Process.Start, and a button closes the dialog with a Cancel result.
Namespace PhotoStamper
Public Class PaymentWindowPayPal
    Dim n, c As String
    Public Sub New(ByVal n As String, ByVal c As String)
        InitializeComponent()
        ' The Bitmap(Type, String) constructor reads an embedded resource from this type's
        ' assembly, named within the type's namespace, so construction fails unless the gif is
        ' built in under that name.
        Dim img As New Bitmap(Me.GetType(), "PhotoStamper1.gif")
        Me.PictureBox2.Image = CType(img, Image)
        Me.n = n
        Me.c = c
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' As in the card dialog, n and c are the format arguments for the decoded text, and the
        ' dialog is left open.
        Process.Start(String.Format(AboutWindow.decode("aAB0AHQAcABzADoALwAvAHcAdwB3AC4AcABhAHkAcABhAGwALgBjAG8AbQAvAGMAZwBpAC0AYgBpAG4ALwB3AGUAYgBzAGMAcgA/AGMAbQBkAD0AXwB4AGMAbABpAGMAawAmAGIAdQBzAGkAbgBlAHMAcwA9AFAAaABvAHQAbwBTAHQAYQBtAHAAZQByAEAAZwBtAGEAaQBsAC4AYwBvAG0AJgBpAHQAZQBtAF8AbgBhAG0AZQA9AFAAaABvAHQAbwArAFMAdABhAG0AcABlAHIAKwAyAC4AeAAmAGkAdABlAG0AXwBuAHUAbQBiAGUAcgA9ADEAJgBhAG0AbwB1AG4AdAA9ADEANAAuADkAOQAmAG4AbwBfAHMAaABpAHAAcABpAG4AZwA9ADEAJgBuAG8AXwBuAG8AdABlAD0AMQAmAGMAdQByAHIAZQBuAGMAeQBfAGMAbwBkAGUAPQBVAFMARAAmAGIAbgA9AFAAUAAtAEIAdQB5AE4AbwB3AEIARgAmAG8AbgAwAD0AVQBzAGUAcgArAE4AYQBtAGUAJgBvAHMAMAA9AHsAMAB9ACYAbwBuADEAPQBQAGUAcgBzAG8AbgBhAGwAKwBDAG8AZABlACYAbwBzADEAPQB7ADEAfQAmAHMAdQBiAG0AaQB0AC4AeAA9ADQAMgAmAHMAdQBiAG0AaQB0AC4AeQA9ADEANgA=" & _
                                               ""), n, c))
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
