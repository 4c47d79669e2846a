Imports System.IO
Imports PhotoStamper
Imports Xunit

''' <summary>
''' 003's download window, created as the recent list of the orb menu creates it.
''' </summary>
Public Class DownloadTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own empty camera and target
    ''' folders.
    ''' </summary>
    Private ReadOnly camera As String = NewFolder()
    Private ReadOnly target As String = NewFolder()

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(camera, "100"))
        MakeJpeg(Path.Combine(camera, "a.jpg"), 30, 20)
        MakeJpeg(Path.Combine(camera, "b.JPG"), 30, 20)
        MakeJpeg(Path.Combine(camera, "100", "c.jpeg"), 30, 20)
        File.WriteAllText(Path.Combine(camera, "100", "notes.txt"), "not a photo")
        ' a.jpg and b.JPG get the same time so both map to one name and the clash has to be
        ' numbered; c.jpeg, in the subfolder, is a day later.
        File.SetLastWriteTime(Path.Combine(camera, "a.jpg"), New DateTime(2021, 7, 8, 9, 10, 11))
        File.SetLastWriteTime(Path.Combine(camera, "b.JPG"), New DateTime(2021, 7, 8, 9, 10, 11))
        File.SetLastWriteTime(Path.Combine(camera, "100", "c.jpeg"), New DateTime(2021, 7, 9, 12, 0, 0))
    End Sub

    Private Function Download(ByVal useSubdirs As Boolean, ByVal eject As Boolean) As DownloadWindow
        Dim window As New DownloadWindow("Camera", camera, target, useSubdirs, eject)
        ' ShowDialog returns only once the window has closed; the assertions then read the fields
        ' it left.
        window.ShowDialog()
        Return window
    End Function

    <Fact>
    Public Sub DownloadNamesByDateIntoANewFolderAndDeletesTheOriginals()
        Dim window As DownloadWindow = Download(True, True)

        Assert.False(window.cancelPressed)
        ' With subfolders on, pathOut is a new folder directly inside target, not target itself.
        Assert.Equal(target, Path.GetDirectoryName(window.pathOut))
        ' Named by the date taken (here the file time), a clash numbered, subfolders read too.
        Assert.Equal({"20210708_091011.jpg", "20210708_091011_1.jpg", "20210709_120000.jpeg"},
                     Directory.GetFiles(window.pathOut).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
        ' Only notes.txt is left under the camera folder: all three photos, the subfolder's
        ' included, were removed, and the text file was never taken.
        Assert.Equal({"notes.txt"}, Directory.GetFiles(camera, "*", SearchOption.AllDirectories).Select(Function(f) Path.GetFileName(f)))
    End Sub

    <Fact>
    Public Sub DownloadWithoutSubfoldersKeepsTheOriginals()
        ' createSubfolder is shared state, so its old value is saved here and put back in Finally
        ' for the tests that follow.
        Dim createSubfolder As Boolean = PhotoStamper.PhotoStamper.createSubfolder
        PhotoStamper.PhotoStamper.createSubfolder = False
        Try
            Dim window As DownloadWindow = Download(False, False)
            Assert.Equal(target, window.pathOut)
            ' Two files: only a.jpg and b.JPG at the top level, since subfolders are not read; all
            ' four camera files remain when not ejecting.
            Assert.Equal(2, Directory.GetFiles(target).Length)
            Assert.Equal(4, Directory.GetFiles(camera, "*", SearchOption.AllDirectories).Length)
        Finally
            PhotoStamper.PhotoStamper.createSubfolder = createSubfolder
        End Try
    End Sub

End Class
