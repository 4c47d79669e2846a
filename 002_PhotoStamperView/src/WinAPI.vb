Imports System.IO

Namespace Global.WinAPI

    ''' <summary>
    ''' The parts of the Windows shell that the viewers use.
    ''' </summary>
    Public Class Shell32

        ''' <summary>
        ''' Show is what CBool turns into True and Hide what it turns into False.
        ''' </summary>
        Public Enum CursorMode
            Hide = 0
            Show = -1
            Toggle = 1
        End Enum

        ''' <summary>
        ''' Deletes the files of a list separated and ended by null characters, as the shell
        ''' takes them, to the recycle bin or for good.
        ''' </summary>
        Public Shared Sub DeleteFile(ByVal hWnd As IntPtr, ByVal fileNames As String, ByVal toRecycleBin As Boolean)
            For Each fileName As String In fileNames.Split(New Char() {vbNullChar}, StringSplitOptions.RemoveEmptyEntries)
                If toRecycleBin Then
                    MoveToRecycleBin(fileName)
                Else
                    File.Delete(fileName)
                End If
            Next
        End Sub

        ''' <summary>
        ''' The recycle bin of this desktop is the freedesktop.org trash: the file goes into its
        ''' files folder under a free name, and a .trashinfo of that name says where it came from.
        ''' </summary>
        Private Shared Sub MoveToRecycleBin(ByVal fileName As String)
            Dim trash As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash")
            Directory.CreateDirectory(Path.Combine(trash, "files"))
            Directory.CreateDirectory(Path.Combine(trash, "info"))
            Dim name As String = Path.GetFileName(fileName)
            Dim copy As Integer = 1
            While File.Exists(Path.Combine(trash, "files", name))
                copy += 1
                name = Path.GetFileNameWithoutExtension(fileName) & "." & copy & Path.GetExtension(fileName)
            End While
            File.WriteAllText(Path.Combine(trash, "info", name & ".trashinfo"), "[Trash Info]" & vbLf & _
                "Path=" & Path.GetFullPath(fileName) & vbLf & "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            File.Move(fileName, Path.Combine(trash, "files", name))
        End Sub

    End Class

End Namespace
