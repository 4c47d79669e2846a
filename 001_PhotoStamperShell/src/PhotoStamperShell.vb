' Lets an administrator turn three Photo Stamper entries in HKEY_CLASSES_ROOT on or off: a folder
' "Browse" verb, a JPEG "View" verb, and the shared image edit command. Load reads each entry's
' current state into a Boolean field and a checkbox. Apply compares every checkbox with its field
' and calls the matching Set or Remove helper only where they differ, so the fields must mirror
' what was last read or written. The edit entry replaces an existing command rather than adding a
' verb, so the earlier command is saved beside it and put back on removal.
Imports System.IO
Imports System.Security.Principal
Imports Microsoft.Win32

Public Class PhotoStamperShell

    ''' <summary>
    ''' Last known registry state per entry; Apply uses these to tell which checkboxes changed.
    ''' </summary>
    Private shellBrowseFolder As Boolean
    Private shellViewJPGfile As Boolean
    Private shellEditJPGfile As Boolean

    Private Const shellRegPath As String = "Folder\shell\PhotoStamper"
    Private Const shellRegJPGview As String = "jpegfile\shell\PhotoStamperView"
    ''' <summary>
    ''' Unlike the two verb keys, this key is not owned by Photo Stamper; only its default value is
    ''' overwritten.
    ''' </summary>
    Private Const shellRegJPGedit As String = "SystemFileAssociations\image\shell\edit\command"
    ''' <summary>
    ''' Value name under the edit command key that holds the command found there before Photo
    ''' Stamper took it over.
    ''' </summary>
    Private Const priorPhotoStamper As String = "_priorPhotoStamper"

    <STAThread()> _
    Public Shared Sub Main()
        Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())
        ' A non-administrator process exits without showing the form or any message.
        If Not principal.IsInRole(WindowsBuiltInRole.Administrator) Then
            Exit Sub
        End If
        Application.EnableVisualStyles()
        Application.Run(New PhotoStamperShell())
    End Sub

    Private Shared Sub shellIntegrationSetPath()
        Try
            ' CreateSubKey opens or creates both keys; the verb's default value is the menu text,
            ' and the command line quotes both the exe path and %1 so paths with spaces stay one
            ' argument each.
            Using reg As RegistryKey = Registry.ClassesRoot.CreateSubKey(shellRegPath), command As RegistryKey = reg.CreateSubKey("Command")
                reg.SetValue("", "Browse with Photo Stamper")
                command.SetValue("", """" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + """ ""%1""")
                command.SetValue("Icon", """" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + """")
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Shared Sub shellIntegrationRemovePath()
        Try
            ' Deletes the verb together with its Command subkey; errors such as an already missing
            ' key are swallowed, so removing twice is harmless.
            Registry.ClassesRoot.DeleteSubKeyTree(shellRegPath)
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function shellIntegrationCheckPath() As Boolean
        Try
            ' A missing key or default value makes OpenSubKey or GetValue return Nothing, and the
            ' call on it throws into the empty Catch, giving False. True needs an exact match with
            ' the current startup path, so after the program moves this reports False.
            Using reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(shellRegPath), command As RegistryKey = reg.OpenSubKey("Command")
                If reg.GetValue("").Equals("Browse with Photo Stamper") Then
                    If command.GetValue("").Equals("""" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + """ ""%1""") Then
                        Return True
                    End If
                End If
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Shared Sub shellIntegrationSetJPGview()
        Try
            Using reg As RegistryKey = Registry.ClassesRoot.CreateSubKey(shellRegJPGview), command As RegistryKey = reg.CreateSubKey("Command")
                reg.SetValue("", "View with Photo Stamper")
                command.SetValue("", """" + Path.Combine(Application.StartupPath, "PhotoStamperView.exe") + """ ""%1""")
                command.SetValue("Icon", """" + Path.Combine(Application.StartupPath, "PhotoStamperView.exe") + """")
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Shared Sub shellIntegrationRemoveJPGview()
        Try
            Registry.ClassesRoot.DeleteSubKeyTree(shellRegJPGview)
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function shellIntegrationCheckJPGview() As Boolean
        Try
            ' Same matching rule as the folder check, against PhotoStamperView.exe.
            Using reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(shellRegJPGview), command As RegistryKey = reg.OpenSubKey("Command")
                If reg.GetValue("").Equals("View with Photo Stamper") Then
                    If command.GetValue("").Equals("""" + Path.Combine(Application.StartupPath, "PhotoStamperView.exe") + """ ""%1""") Then
                        Return True
                    End If
                End If
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Shared Sub shellIntegrationSetJPGedit()
        Try
            ' Opened writable; if the edit command key is absent nothing is created and the entry
            ' stays off.
            Dim reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(shellRegJPGedit, True)
            If reg Is Nothing Then
                Exit Sub
            End If
            ' Reading without expansion keeps environment references like %1 or %SystemRoot%
            ' literal, so the saved copy can be written back unchanged.
            Dim priorValue As String = reg.GetValue("", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            If priorValue IsNot Nothing Then
                ' Only a command that isn't already Photo Stamper's is saved, so calling Set twice
                ' keeps the true original rather than replacing it with our own command.
                If priorValue.IndexOf("PhotoStamper") = -1 Then
                    reg.SetValue(priorPhotoStamper, priorValue, RegistryValueKind.ExpandString)
                End If
            End If
            reg.SetValue("", """" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + """ ""%1""", RegistryValueKind.ExpandString)
            reg.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Shared Sub shellIntegrationRemoveJPGedit()
        Try
            Dim reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(shellRegJPGedit, True)
            If reg Is Nothing Then
                Exit Sub
            End If
            ' With no saved value the current command is left in place; after restoring, the saved
            ' value is deleted so a later Set saves afresh.
            Dim priorValue As String = reg.GetValue(priorPhotoStamper, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            If priorValue IsNot Nothing Then
                reg.SetValue("", priorValue, RegistryValueKind.ExpandString)
                reg.DeleteValue(priorPhotoStamper)
            End If
            reg.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function shellIntegrationCheckJPGedit() As Boolean
        Try
            Using reg As RegistryKey = Registry.ClassesRoot.OpenSubKey(shellRegJPGedit)
                ' Only the default value is compared; a missing key or value throws and yields
                ' False.
                If reg.GetValue("").Equals("""" + Path.Combine(Application.StartupPath, "PhotoStamper.exe") + """ ""%1""") Then
                    Return True
                End If
            End Using
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Sub PhotoStamperShell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        shellBrowseFolder = shellIntegrationCheckPath()
        CheckBoxShellFolder.Checked = shellBrowseFolder
        shellViewJPGfile = shellIntegrationCheckJPGview()
        CheckBoxShellViewJPEG.Checked = shellViewJPGfile
        shellEditJPGfile = shellIntegrationCheckJPGedit()
        CheckBoxShellEditJPEG.Checked = shellEditJPGfile
    End Sub

    Private Sub ButtonApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply.Click
        ' Acting only on a change avoids rewriting keys, and for the edit entry avoids a Remove
        ' that would restore the saved command when nothing was toggled.
        If Not (shellBrowseFolder = CheckBoxShellFolder.Checked) Then
            shellBrowseFolder = CheckBoxShellFolder.Checked
            If shellBrowseFolder Then
                shellIntegrationSetPath()
            Else
                shellIntegrationRemovePath()
            End If
        End If
        If Not (shellViewJPGfile = CheckBoxShellViewJPEG.Checked) Then
            shellViewJPGfile = CheckBoxShellViewJPEG.Checked
            If shellViewJPGfile Then
                shellIntegrationSetJPGview()
            Else
                shellIntegrationRemoveJPGview()
            End If
        End If
        If Not (shellEditJPGfile = CheckBoxShellEditJPEG.Checked) Then
            shellEditJPGfile = CheckBoxShellEditJPEG.Checked
            If shellEditJPGfile Then
                shellIntegrationSetJPGedit()
            Else
                shellIntegrationRemoveJPGedit()
            End If
        End If
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' OK applies pending changes, then closes through the Cancel handler.
        ButtonApply_Click(Nothing, Nothing)
        ButtonCancel_Click(Nothing, Nothing)
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

    Private Sub ButtonRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRestoreDefaults.Click
        ' Writes all three entries directly, then checks every box and calls Apply. Any field
        ' still False differs from its checkbox, so Apply calls Set a second time. For the edit
        ' entry, that second call sees PhotoStamper in the current command and keeps the saved
        ' original. Afterwards all three fields are True.
        shellIntegrationSetPath()
        shellIntegrationSetJPGview()
        shellIntegrationSetJPGedit()

        CheckBoxShellFolder.Checked = True
        CheckBoxShellViewJPEG.Checked = True
        CheckBoxShellEditJPEG.Checked = True

        ButtonApply_Click(Nothing, Nothing)
    End Sub

End Class
