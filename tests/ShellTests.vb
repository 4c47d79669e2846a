Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' 001 PhotoStamperShell: the dialog that switches the three Explorer entries in the registry.
''' </summary>
Public Class ShellTests
    Implements IDisposable

    Const folderKey As String = "Folder\shell\PhotoStamper"
    Const viewKey As String = "jpegfile\shell\PhotoStamperView"
    Const editKey As String = "SystemFileAssociations\image\shell\edit\command"
    ''' <summary>
    ''' The editor command in place before each test, a quoted program path followed by the quoted
    ''' file argument.
    ''' </summary>
    Const priorEditor As String = """mspaint.exe"" ""%1"""

    Private ReadOnly form As PhotoStamperShell.PhotoStamperShell

    Public Sub New()
        ' form is still Nothing here, so Dispose only removes keys left by an earlier run.
        Dispose()
        ' Writes the prior editor as an expandable string so the tests can check that it is saved
        ' aside and put back.
        Registry.ClassesRoot.CreateSubKey(editKey).SetValue("", priorEditor, RegistryValueKind.ExpandString)
        form = New PhotoStamperShell.PhotoStamperShell()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        ' Deleting the whole image tree also drops the prior editor the constructor wrote; False
        ' makes absent keys no error.
        For Each key As String In {folderKey, viewKey, "SystemFileAssociations\image"}
            Registry.ClassesRoot.DeleteSubKeyTree(key, False)
        Next
    End Sub

    ''' <summary>
    ''' Builds the expected command: for PhotoStamperView.exe, the quoted full path in the startup
    ''' folder, a space, then the quoted %1.
    ''' </summary>
    Private Shared Function Command(ByVal exe As String) As String
        Return """" & IO.Path.Combine(Application.StartupPath, exe) & """ ""%1"""
    End Function

    <Fact>
    Public Sub ApplySetsAndRemovesTheThreeEntries()
        ' The folder box starts unchecked because the form reads the registry on load and the
        ' constructor removed that key.
        Assert.False(form.CheckBoxShellFolder.Checked)
        form.CheckBoxShellFolder.Checked = True
        form.CheckBoxShellViewJPEG.Checked = True
        form.CheckBoxShellEditJPEG.Checked = True
        form.ButtonApply.PerformClick()

        Assert.Equal("Browse with Photo Stamper", Registry.ClassesRoot.OpenSubKey(folderKey).GetValue(""))
        Assert.Equal(Command("PhotoStamper.exe"), Registry.ClassesRoot.OpenSubKey(folderKey & "\Command").GetValue(""))
        Assert.Equal(Command("PhotoStamperView.exe"), Registry.ClassesRoot.OpenSubKey(viewKey & "\Command").GetValue(""))
        Dim edit As RegistryKey = Registry.ClassesRoot.OpenSubKey(editKey)
        Assert.Equal(Command("PhotoStamper.exe"), edit.GetValue(""))
        ' Setting the edit entry moves the previous command into _priorPhotoStamper.
        Assert.Equal(priorEditor, edit.GetValue("_priorPhotoStamper"))

        form.CheckBoxShellFolder.Checked = False
        form.CheckBoxShellViewJPEG.Checked = False
        form.CheckBoxShellEditJPEG.Checked = False
        form.ButtonApply.PerformClick()

        Assert.Null(Registry.ClassesRoot.OpenSubKey(folderKey))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(viewKey))
        edit = Registry.ClassesRoot.OpenSubKey(editKey)
        ' Clearing it puts the previous command back and deletes the saved copy.
        Assert.Equal(priorEditor, edit.GetValue(""))
        Assert.Null(edit.GetValue("_priorPhotoStamper"))
    End Sub

    <Fact>
    Public Sub RestoreDefaultsSetsAllAndKeepsTheFirstEditor()
        form.ButtonRestoreDefaults.PerformClick()
        ' The second click sets entries that already exist.
        form.ButtonRestoreDefaults.PerformClick()

        Assert.True(form.CheckBoxShellFolder.Checked AndAlso form.CheckBoxShellViewJPEG.Checked AndAlso form.CheckBoxShellEditJPEG.Checked)
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey(folderKey))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey(viewKey))
        ' A second Set must not save the program's own command as the editor to restore.
        Assert.Equal(priorEditor, Registry.ClassesRoot.OpenSubKey(editKey).GetValue("_priorPhotoStamper"))
    End Sub

    <Fact>
    Public Sub OkAppliesAndCloses()
        form.CheckBoxShellViewJPEG.Checked = True
        ' OK applies the checked view entry, leaves the unchecked folder entry absent, and hides
        ' the form.
        form.ButtonOK.PerformClick()

        Assert.NotNull(Registry.ClassesRoot.OpenSubKey(viewKey))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(folderKey))
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub LoadShowsWhatTheRegistryHolds()
        form.CheckBoxShellFolder.Checked = True
        form.ButtonOK.PerformClick()

        ' A new instance reads the registry on load, showing the folder entry that OK wrote.
        Using reopened As New PhotoStamperShell.PhotoStamperShell()
            reopened.Show()
            Assert.True(reopened.CheckBoxShellFolder.Checked)
            Assert.False(reopened.CheckBoxShellViewJPEG.Checked)
        End Using
    End Sub

End Class
