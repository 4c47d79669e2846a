''' <summary>
''' Holds the application name and version given to its constructor. The close button dismisses the
''' dialog with a Cancel result. The link button formats a looked-up, decoded string with the name
''' and version, then starts a process with the result.
''' </summary>
Public NotInheritable Class AboutDialog

    Private _appname As String
    Private _version As String

    Public Sub New(appname As String, version As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _appname = appname
        _version = version

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LinkButton_Click(sender As Object, e As EventArgs) Handles LinkButton.Click
        System.Diagnostics.Process.Start(String.Format(PhotoStamper.AboutWindow.decode(StringLookup.Lookup(698425227)), _appname, _version))
    End Sub
End Class
