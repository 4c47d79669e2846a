Imports System.IO
Imports PhotoStamperView
Imports Xunit

''' <summary>
''' 002 PhotoStamperView. The viewer lists the folder of the file its command line names; under
''' the test runner that is the test assembly, so the photos are made beside it.
''' </summary>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' Index 1 is the first argument after the executable path; the viewer lists the folder named
    ''' by that same argument.
    ''' </summary>
    Private ReadOnly folder As String = Path.GetDirectoryName(Path.GetFullPath(Environment.GetCommandLineArgs()(1)))
    Private ReadOnly viewer As Viewer

    Public Sub New()
        MakeJpeg(Path.Combine(folder, "a.jpg"), 60, 40)
        ' Only b.jpg is given an orientation (6); the text file checks that non-photos stay out of
        ' the list, while the .jpeg extension must be listed.
        MakeJpeg(Path.Combine(folder, "b.jpg"), 60, 40, 6)
        MakeJpeg(Path.Combine(folder, "c.jpeg"), 60, 40)
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a photo")
        ' The viewer is built only after the files are written, so its list includes them.
        viewer = New Viewer()
        viewer.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        viewer.Dispose()
        ' File.Delete does not throw for a missing file, so names already removed by a test, or a
        ' log never written, are passed over.
        For Each name As String In {"a.jpg", "b.jpg", "c.jpeg", "notes.txt", "Explorer.log"}
            File.Delete(Path.Combine(folder, name))
        Next
    End Sub

    Private ReadOnly Property Files As ArrayList
        Get
            Return Member(viewer, "FileList")
        End Get
    End Property

    Private ReadOnly Property Current As String
        Get
            ' iCurIndex is a position in FileList, which is how the current file name is found.
            Return Path.GetFileName(Files(Member(viewer, "iCurIndex")))
        End Get
    End Property

    Private Sub Press(ByVal key As Keys)
        ' The key handler is called directly with the viewer as sender, without a real key
        ' message.
        Member(viewer, "Viewer_KeyDown", viewer, New KeyEventArgs(key))
    End Sub

    <Fact>
    Public Sub ListsTheFolderPhotosAndWrapsAround()
        ' The names are sorted because the test does not depend on the list's own order.
        Assert.Equal({"a.jpg", "b.jpg", "c.jpeg"}, Files.Cast(Of String).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Dim first As String = Current
        ' bNext is taken before moving, to check afterwards that it was disposed.
        Dim passed As Bitmap = Member(viewer, "bNext")
        Press(Keys.Left)
        ' Left from the first photo wraps to the last entry.
        Assert.Equal(Path.GetFileName(Files(Files.Count - 1)), Current)
        ' The photo two steps away leaves the cache and is let go.
        Assert.Throws(Of ArgumentException)(Function() passed.Width)
        Press(Keys.Right)
        Assert.Equal(first, Current)
        ' With three photos, PageDown, Down and Right must come back to the first photo. Of single
        ' steps back, forward or none, only three forward steps (3 mod 3 = 0) do that, so PageDown
        ' and Down each advance one.
        Press(Keys.PageDown)
        Press(Keys.Down)
        Press(Keys.Right)
        Assert.Equal(first, Current)
    End Sub

    <Fact>
    Public Sub DeleteMovesThePhotoToTheRecycleBinAndShowsTheNext()
        ' Stepping back to the last photo first makes Delete remove the final entry, which then
        ' forces the wrap.
        Press(Keys.Left)
        Dim last As String = Current
        Press(Keys.Delete)

        Assert.False(File.Exists(Path.Combine(folder, last)))
        ' LocalApplicationData/Trash is the freedesktop trash layout, where "info" holds a
        ' .trashinfo record and "files" holds the moved file; either one passes.
        Dim trash As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash")
        Assert.True(File.Exists(Path.Combine(trash, "info", last & ".trashinfo")) OrElse
                    Directory.GetFiles(Path.Combine(trash, "files"), Path.GetFileNameWithoutExtension(last) & ".*").Length > 0)
        ' Three photos minus the deleted one.
        Assert.Equal(2, Files.Count)
        ' Past the end the viewer wraps to the first photo, and shows it.
        Assert.Equal(0, CInt(Member(viewer, "iCurIndex")))
        Assert.Same(Member(viewer, "bCurrent"), viewer.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub ShowsPhotosUprightByTheirOrientation()
        Using photo As New Bitmap(Path.Combine(folder, "b.jpg"))
            ' b.jpg was written with orientation 6 and reads as RightTop; a.jpg has none and reads
            ' as TopLeft.
            Assert.Equal(OrientationReader.Orientations.RightTop, New OrientationReader(photo).GetOrientation())
        End Using
        Using photo As New Bitmap(Path.Combine(folder, "a.jpg"))
            Assert.Equal(OrientationReader.Orientations.TopLeft, New OrientationReader(photo).GetOrientation())
        End Using
        ' The index is a Short because GetBitMap takes one.
        Dim index As Short = Files.Cast(Of String).ToList().FindIndex(Function(f) f.EndsWith("b.jpg"))
        Dim shown As Bitmap = Member(viewer, "GetBitMap", index)
        ' The stored 60x40 image is turned a quarter turn, so its size swaps to 40x60.
        Assert.Equal(New Size(40, 60), shown.Size)
        ' The red corner, top left as stored, is top right once turned upright.
        Assert.True(shown.GetPixel(35, 2).R > 200)
    End Sub

    <Fact>
    Public Sub EnterShowsThePhotoInExplorer()
        ' Explorer.exe is found by name, as Windows finds it; here the stand-in in the current folder.
        Dim started As String = Environment.CurrentDirectory
        ' The working directory is switched so "Explorer.exe" resolves inside the photo folder;
        ' Finally restores it for later tests.
        Environment.CurrentDirectory = folder
        Try
            Dim shown As String = Files(Member(viewer, "iCurIndex"))
            Dim log As String = Path.Combine(folder, "Explorer.log")
            ' An old log is removed, so the wait below sees only the log written for this key
            ' press.
            File.Delete(log)
            Press(Keys.Enter)
            ' The program is started without being waited on, so the loop polls up to 100 times at
            ' 100 ms, 10 seconds in all.
            For wait As Integer = 1 To 100
                If File.Exists(log) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The log must hold exactly the arguments the viewer passed.
            Assert.Equal("/select," & shown, File.ReadAllText(log).Trim())
        Finally
            Environment.CurrentDirectory = started
        End Try
    End Sub

    <Fact>
    Public Sub StartedWithoutAPhotoTheViewerClosesQuietly()
        ' An empty argument and a path that does not exist must each end with exit code 0 within
        ' 30 seconds.
        For Each arguments As String In {"", "/no/such/photo.jpg"}
            Using viewerProcess As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(folder, "PhotoStamperView.exe") & """ " & arguments) With {.UseShellExecute = False})
                Assert.True(viewerProcess.WaitForExit(30000))
                Assert.Equal(0, viewerProcess.ExitCode)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub UnreadablePhotoShowsThePlaceholder()
        ' The first listed file is overwritten with text, so decoding it fails and GetBitMap
        ' returns the 800x600 placeholder.
        File.WriteAllText(Files(0), "not a jpeg")
        Dim shown As Bitmap = Member(viewer, "GetBitMap", CShort(0))
        Assert.Equal(New Size(800, 600), shown.Size)
    End Sub

End Class
