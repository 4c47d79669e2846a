' Shows a payment dialog built around two strings given at construction: one button passes them
' into a formatted link opened through Process.Start, the other cancels the dialog.
Namespace PhotoStamper
Public Class PaymentWindowCreditCard
    Dim n, c As String
    Public Sub New(ByVal n As String, ByVal c As String)
        InitializeComponent()
        Me.n = n
        Me.c = c
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' n and c fill the format arguments of the text returned by AboutWindow.decode; the result
        ' goes to Process.Start and the dialog stays open.
        Process.Start(String.Format(AboutWindow.decode("aAB0AHQAcABzADoALwAvAHMAZQBjAHUAcgBlAC4AcwBoAGEAcgBlAGkAdAAuAGMAbwBtAC8AcwBoAGEAcgBlAGkAdAAvAGMAaABlAGMAawBvAHUAdAAuAGgAdABtAGwAPwBQAFIATwBEAFUAQwBUAFsAMwAwADAAMAA2ADYANAA5ADUAXQA9ADEAJgBIAEEARABEAEkAVABJAE8ATgBBAEwAMQBbADMAMAAwADAANgA2ADQAOQA1AF0APQB7ADAAfQAmAEgAQQBEAEQASQBUAEkATwBOAEEATAAyAFsAMwAwADAAMAA2ADYANAA5ADUAXQA9AHsAMQB9ACYAbgBvAGwAcwBlAGwAZQBjAHQAaQBvAG4APQAxAA=="), n, c))
    End Sub
End Class
End Namespace
