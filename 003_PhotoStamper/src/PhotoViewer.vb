' Shows the pictures of a thumbnail list one at a time, with keyboard and context-menu navigation,
' an optional timed slideshow, rotation, EXIF editing and deletion. Bitmaps for the current, next
' and previous positions are cached, so a step usually reads only one new file, and the index
' wraps at both ends of the list. Each step stops the slide timer, shifts the cache, redraws
' through updatePictureBox and restarts the timer. Stamping, file rotation and thumbnail removal
' are done through the shared PhotoStamper.objPhotoStamper instance. The mouse cursor is hidden
' while the viewer runs and shown again for dialogs and menus.
Imports WinAPI.Shell32
Imports ExifLib
Imports Manina.Windows.Forms
Imports System.ComponentModel
Imports System.IO

Public NotInheritable Class PhotoViewer

    ''' <summary>
    ''' Position of the shown picture in thumbnailCollection; the three bitmaps below hold the
    ''' pictures at this index and at its wrapped neighbours.
    ''' </summary>
    Dim CurrentImageIndex As Short
    Dim currentImage As Bitmap = Nothing
    Dim previousImage As Bitmap = Nothing
    Dim nextImage As Bitmap = Nothing
    Dim bSlideShow As Boolean
    ''' <summary>
    ''' Direction of the last step, which the slideshow keeps following on each tick.
    ''' </summary>
    Dim bForward As Boolean = True
    Dim thumbnailCollection As ArrayList

    Public Sub New(ByVal startIndex As Short, ByVal slideShow As Boolean, ByVal thumbnails As ArrayList)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        ToggleMouse(False)
        MainContextMenu.Opacity = 0.8
        RotateContextMenu.Opacity = 0.8
        ' The list is held by reference, so RemoveAt in deletePicture also changes the caller's
        ' list.
        thumbnailCollection = thumbnails
        CurrentImageIndex = startIndex
        bSlideShow = slideShow
        ' The timer is only started by loadPicture or a navigation step, not here.
        SlideTimer.Interval = PhotoStamper.PhotoStamper.slideShowInterval
    End Sub

    Private Sub PhotoViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadPicture()

    End Sub

    Private Function loadPicture(ByVal index As Short) As Bitmap
        Dim photo As Bitmap
        Dim exifData As Exif

        ' The file is read into memory, decoded and turned upright from its EXIF orientation tag.
        ' Its property items are read before the stream is closed, then set back on the bitmap one
        ' by one.
        Dim objMemoryStream As MemoryStream = PhotoStamper.PhotoStamper.loadImageInMemory(thumbnailCollection(index).imageData)
        photo = Bitmap.FromStream(objMemoryStream)
        exifData = New Exif(photo)
        PhotoStamper.PhotoStamper.fixOrientation(photo, exifData.Orientation)
        Dim items As Imaging.PropertyItem() = photo.PropertyItems
        objMemoryStream.Close()
        'loop through each property item and add to the image
        For i As Short = 0 To items.Length - 1
            photo.SetPropertyItem(items(i))
        Next
        Return photo

    End Function

    Private Sub PhotoViewer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()
            ' Keys.Decimal lets the keypad's decimal key delete like Delete; Prior and Next are
            ' Page Up and Page Down.
            Case Keys.Delete, Keys.Decimal
                deletePicture()
            Case Keys.Left, Keys.Up, Keys.Prior
                previousPicture()
            Case Keys.Right, Keys.Down, Keys.Next
                nextPicture()
        End Select
    End Sub

    ''' <summary>
    ''' Wraps at the ends; with 5 pictures, index 0 gives 4 here and index 4 gives 0 in
    ''' pictureIndexNext. With one picture both return 0.
    ''' </summary>
    Private Function pictureIndexPrevious() As Integer
        If CurrentImageIndex = 0 Then
            Return thumbnailCollection.Count - 1
        Else
            Return CurrentImageIndex - 1
        End If
    End Function
    Private Function pictureIndexNext() As Integer
        If CurrentImageIndex = thumbnailCollection.Count - 1 Then
            Return 0
        Else
            Return CurrentImageIndex + 1
        End If
    End Function
    ''' <summary>
    ''' Builds the whole cache around CurrentImageIndex. The current bitmap is only loaded when it
    ''' is Nothing, which deletePicture forces so the new index is read; both neighbours are always
    ''' reloaded and their old bitmaps disposed.
    ''' </summary>
    Private Sub loadPicture()
        SlideTimer.Stop()
        If (thumbnailCollection.Count = 0) Then Me.Close() : Exit Sub
        If currentImage Is Nothing Then currentImage = loadPicture(CurrentImageIndex)

        updatePictureBox()
        If nextImage IsNot Nothing Then nextImage.Dispose()
        nextImage = loadPicture(pictureIndexNext())
        If previousImage IsNot Nothing Then previousImage.Dispose()
        previousImage = loadPicture(pictureIndexPrevious())
        bForward = True
        SlideTimer.Start()
    End Sub
    ''' <summary>
    ''' Shifts the cache one step, so only the new next picture is read from disk. The old previous
    ''' bitmap is let go.
    ''' </summary>
    Private Sub nextPicture()
        SlideTimer.Stop()
        Me.CurrentImageIndex = pictureIndexNext()
        If previousImage IsNot Nothing Then previousImage.Dispose()
        previousImage = currentImage

        If nextImage Is Nothing Then
            currentImage = loadPicture(CurrentImageIndex)
        Else
            currentImage = nextImage
        End If
        updatePictureBox()
        nextImage = loadPicture(pictureIndexNext())
        bForward = True
        SlideTimer.Start()
    End Sub

    ''' <summary>
    ''' Mirror of nextPicture: the old next bitmap is disposed, the current one becomes next, the
    ''' cached previous one is shown, and only the new previous picture is read.
    ''' </summary>
    Private Sub previousPicture()
        SlideTimer.Stop()
        CurrentImageIndex = pictureIndexPrevious()
        If nextImage IsNot Nothing Then nextImage.Dispose()
        nextImage = currentImage
        If previousImage Is Nothing Then
            currentImage = loadPicture(CurrentImageIndex)
        Else
            currentImage = previousImage
        End If
        updatePictureBox()
        previousImage = loadPicture(pictureIndexPrevious())

        bForward = False
        SlideTimer.Start()
    End Sub
    Private Sub updatePictureBox()
        ' A clone with the same property items is stamped, so the cached currentImage stays
        ' unstamped and can be shown again when stepping back.
        If PhotoStamper.PhotoStamper.objPhotoStamper.RibbonCheckBoxShowEngraved.Checked Then
            Dim objImage As Bitmap = currentImage.Clone()
            Dim items As Imaging.PropertyItem() = currentImage.PropertyItems
            ' loop through each property item and add to the image
            For i As Short = 0 To items.Length - 1
                objImage.SetPropertyItem(items(i))
            Next
            ' The stamped copy shown before is let go.
            If ImageBox.Image IsNot Nothing Then ImageBox.Image.Dispose()
            ImageBox.Image = PhotoStamper.PhotoStamper.objPhotoStamper.stampImage(objImage, thumbnailCollection.Item(CurrentImageIndex).imageData)
            objImage = Nothing
        Else
            ' Without stamping, the cached bitmap itself is shown, so rotating currentImage
            ' changes what the box displays.
            ImageBox.Image = currentImage
        End If
        ImageBox.Refresh()
    End Sub

    Private Sub rotatePicture(fType As RotateFlipType)
        ' The bitmap in memory is turned and redrawn first, so the screen changes before the file
        ' itself is rotated.
        currentImage.RotateFlip(fType)
        updatePictureBox()
        Dim result As Object
        Dim strFileName As String
        result = PhotoStamper.PhotoStamper.objPhotoStamper.rotateSingleFile(thumbnailCollection.Item(CurrentImageIndex).imageData, fType)
        strFileName = IO.Path.GetFileName(thumbnailCollection.Item(CurrentImageIndex).imageData)
        ' A result of 0 means the file was rotated; then its thumbnail is refreshed, and the main
        ' form's picture box is reloaded if it shows this same file.
        If result = 0 Then ' success
            thumbnailCollection.Item(CurrentImageIndex).Refresh()
            If thumbnailCollection.Item(CurrentImageIndex).imageData.Equals(PhotoStamper.PhotoStamper.objPhotoStamper.pictureBox1fileName) Then
                PhotoStamper.PhotoStamper.objPhotoStamper.UpdatePictureBox1(PhotoStamper.PhotoStamper.objPhotoStamper.pictureBox1fileName, True)
            End If
        End If
    End Sub


    Private Sub ImageBox_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()

    End Sub


    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        deletePicture()
    End Sub

    Private Sub deletePicture()
        SlideTimer.Stop()
        ' The cursor is shown for any shell confirmation or error box during the delete.
        ToggleMouse(True)
        Dim item As ImageListViewItem = thumbnailCollection(CurrentImageIndex)
        Dim fileName As String = item.FileName
        Dim strFileName As String
        Try
            strFileName = fileName & vbNullChar & vbNullChar
            WinAPI.Shell32.DeleteFile(Me.Handle, strFileName, PhotoStamper.PhotoStamper.objPhotoStamper.currentUseRecycleBin)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ToggleMouse(False)
        ' Success is judged by whether the file is gone, not by the call's result, so a cancelled
        ' or failed delete leaves the list and cache as they were.
        If Not System.IO.File.Exists(fileName) Then
            ' file was deleted
            Dim imgIndex As Integer = item.Index

            PhotoStamper.PhotoStamper.objPhotoStamper.removeThumbnailItem(imgIndex)
            thumbnailCollection.RemoveAt(CurrentImageIndex)
            If (thumbnailCollection.Count = 0) Then
                Me.Close()
                Exit Sub
            Else
                ' The index now points at the picture after the deleted one. With 3 pictures,
                ' deleting index 1 shows the old index 2 at index 1; deleting index 2 leaves 2 >
                ' 1, so it wraps to 0.
                If (CurrentImageIndex > (thumbnailCollection.Count - 1)) Then CurrentImageIndex = 0
                currentImage.Dispose()
                currentImage = Nothing
                ' loadPicture reloads the current picture and both neighbours and restarts the
                ' timer.
                loadPicture()
            End If

        End If
        SlideTimer.Start()

    End Sub

    Private Sub PhotoViewer_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ToggleMouse(True)
    End Sub
    Private Sub SlideTimer_Tick(sender As Object, e As EventArgs) Handles SlideTimer.Tick
        ' A tick only advances when the viewer was opened as a slideshow. Each manual step
        ' restarts the timer, so the interval counts from the last change.
        If bSlideShow Then
            If bForward Then
                nextPicture()
            Else
                previousPicture()
            End If
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ExifMenuItem_Click(sender As Object, e As EventArgs) Handles ExifMenuItem.Click
        ToggleMouse(True)
        ' The timer may move on while the dialog is open, so the picture's item is kept.
        Dim item As ImageListViewItem = thumbnailCollection(CurrentImageIndex)
        Dim frmExif As New PhotoStamper.ExifWindow(item.imageData)
        ' A Yes result refreshes the picture's thumbnail.
        If frmExif.ShowDialog = DialogResult.Yes Then
            item.Refresh()
        End If
        frmExif.Dispose()

        ToggleMouse(False)
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        deletePicture()
    End Sub


    Private Sub MainContextMenu_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles MainContextMenu.Closed

    End Sub

    Private Sub MainContextMenu_Closing(sender As Object, e As ToolStripDropDownClosingEventArgs) Handles MainContextMenu.Closing
        ToggleMouse(False)

        SlideTimer.Start()
    End Sub

    Private Sub MainContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles MainContextMenu.Opening
        SlideTimer.Stop()
        ' Stops the slideshow while the menu is open and centres the menu on the form. Closing
        ' restarts the timer and hides the cursor again.
        ' Showing the menu raises Opening again, which Mono does not stop: that one goes on, and
        ' this one, at the mouse, ends.
        Static centring As Boolean
        ' A Static local keeps its value between calls. While Show below runs, the flag makes the
        ' nested Opening return at once, so that opening goes ahead at the centred point.
        If centring Then Return
        centring = True
        Me.MainContextMenu.Show(Me, New Point((Me.Width - Me.MainContextMenu.Width) / 2, (Me.Height - Me.MainContextMenu.Height) / 2))
        centring = False
        ' Cancelling this first Opening stops the menu at the mouse position; the cursor is shown
        ' for the centred menu.
        e.Cancel = True
        ToggleMouse(True)

    End Sub
    Private ToggleStates As Boolean
    Private PreviousStates As Long
    Private Declare Function ShowCursor Lib "user32" (ByVal bShow As Integer) As Integer
    ''' <summary>
    ''' Drives the Windows cursor display counter, which ShowCursor raises or lowers by one and
    ''' returns; the cursor is visible while the counter is 0 or more. The target is 0 to show and
    ''' -1 to hide.
    ''' </summary>
    Private Function ToggleMouse(State As CursorMode) As Boolean

        If State = CursorMode.Toggle Then
            ToggleStates = Not ToggleStates
        Else
            ToggleStates = State
        End If

        Dim BoolState As Boolean
        Dim LongState As Long

        If ToggleStates Then
            BoolState = IIf(PreviousStates > 0, False, True)
            LongState = 0
        Else
            BoolState = IIf(PreviousStates > -1, False, True)
            LongState = -1
        End If


        ' The first call steps one way only to learn the current count, and the loop then steps
        ' the other way until the target is reached. Hiding from 0: ShowCursor(True) gives 1, then
        ' two calls of ShowCursor(False) give 0 and -1. Showing from -1: ShowCursor(False) gives
        ' -2, then two calls of ShowCursor(True) give -1 and 0.
        PreviousStates = ShowCursor(Not BoolState)
        While PreviousStates <> LongState
            PreviousStates = ShowCursor(BoolState)
        End While


    End Function

    Private Sub Rotate90MenuItem_Click(sender As Object, e As EventArgs) Handles Rotate90MenuItem.Click
        ' Rotate90FlipNone turns the picture 90 degrees clockwise and Rotate270FlipNone 90 degrees
        ' counter-clockwise.
        rotatePicture(RotateFlipType.Rotate90FlipNone)
    End Sub

    Private Sub Rotate270MenuItem_Click(sender As Object, e As EventArgs) Handles Rotate270MenuItem.Click
        rotatePicture(RotateFlipType.Rotate270FlipNone)
    End Sub

    Private Sub Rotate180ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Rotate180ToolStripMenuItem.Click
        rotatePicture(RotateFlipType.Rotate180FlipNone)

    End Sub
End Class
