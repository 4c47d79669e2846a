Imports System.IO

Namespace PhotoStamper
''' <summary>
''' Copies the photos of a camera or a folder into the download folder, named by the date each was
''' taken, and stamps, turns upright and deletes the originals as the options say.
''' </summary>
Public Class DownloadWindow

    Private ReadOnly fromPath As String
    Private ReadOnly useSubdirs As Boolean
    Private ReadOnly eject As Boolean
    ''' <summary>
    ''' True when the user stopped the download.
    ''' </summary>
    Friend cancelPressed As Boolean
    ''' <summary>
    ''' The folder the photos went into.
    ''' </summary>
    Friend pathOut As String

    Public Sub New(ByVal cameraLabel As String, ByVal fromPath As String, ByVal toPath As String, ByVal useSubdirs As Boolean, ByVal eject As Boolean)
        InitializeComponent()
        Me.fromPath = fromPath
        Me.useSubdirs = useSubdirs
        Me.eject = eject
        ' Each download goes into a new folder of its own when the options say so.
        pathOut = If(PhotoStamper.createSubfolder, Path.Combine(toPath, DateTime.Now.ToString(PhotoStamper.fileNameFormat)), toPath)
        Label1.Text = If(cameraLabel, fromPath) & Environment.NewLine & "→ " & pathOut
    End Sub

    Private Sub DownloadWindow_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        cancelPressed = True
        BackgroundWorker1.CancelAsync()
    End Sub

    Private Sub DownloadWindow_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The window stays until the photo being copied is done.
        If BackgroundWorker1.IsBusy Then
            cancelPressed = True
            BackgroundWorker1.CancelAsync()
            e.Cancel = True
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim photos As String() = Directory.GetFiles(fromPath, "*.*", If(useSubdirs, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)) _
            .Where(Function(f) f.ToLower().EndsWith(".jpg") OrElse f.ToLower().EndsWith(".jpeg")).OrderBy(Function(f) f).ToArray()
        Directory.CreateDirectory(pathOut)
        For i As Integer = 0 To photos.Length - 1
            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Return
            End If
            Dim copied As String = downloadPhoto(photos(i))
            If eject Then File.Delete(photos(i))
            BackgroundWorker1.ReportProgress(CInt((i + 1) * 100 / photos.Length), copied)
        Next
    End Sub

    ''' <summary>
    ''' Copies one photo under the name its date taken gives, with _1, _2 ... where that name is
    ''' taken; a photo that is stamped or turned upright is written anew with its EXIF data.
    ''' </summary>
    Private Function downloadPhoto(ByVal photo As String) As String
        Using stream As MemoryStream = PhotoStamper.loadImageInMemory(photo), image As New Bitmap(stream)
            Dim exifData As New Exif(image)
            Dim name As String = PhotoStamper.dateTaken(image, photo).ToString(PhotoStamper.fileNameFormat)
            Dim target As String = Path.Combine(pathOut, name & Path.GetExtension(photo).ToLower())
            Dim clash As Integer = 0
            While File.Exists(target)
                clash += 1
                target = Path.Combine(pathOut, name & "_" & clash & Path.GetExtension(photo).ToLower())
            End While
            Dim upright As Boolean = PhotoStamper.rotatePortraitPictures AndAlso CInt(exifData.Orientation) <> 1
            If upright OrElse PhotoStamper.engraveDownloading OrElse PhotoStamper.engraveMastering Then
                If upright Then
                    PhotoStamper.fixOrientation(image, exifData.Orientation)
                    exifData.ResetOrientation()
                    exifData.SetSizeAndThumbnail()
                End If
                If PhotoStamper.engraveDownloading OrElse PhotoStamper.engraveMastering Then
                    PhotoStamper.objPhotoStamper.stampImage(image, photo)
                End If
                PhotoStamper.SaveJPEG(image, target, exifData.GetPropertyItems().Quality)
            Else
                File.Copy(photo, target)
            End If
            Return target
        End Using
    End Function

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Value = e.ProgressPercentage
        If RibbonCheckBox1.Checked Then
            If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
            Using stream As MemoryStream = PhotoStamper.loadImageInMemory(CStr(e.UserState))
                PictureBox1.Image = New Bitmap(Image.FromStream(stream))
            End Using
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(Me, e.Error.Message, My.Resources.PhotoStamper_FileOrPathError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        DialogResult = If(cancelPressed, DialogResult.Cancel, DialogResult.OK)
        Close()
    End Sub

End Class
End Namespace
