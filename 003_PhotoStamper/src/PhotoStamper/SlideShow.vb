' Runs a slide show over the list of pictures it is given, keeping the current, previous and next
' bitmaps loaded so that a step shows an already loaded picture and then loads only the new
' neighbour. Keys, the timer and the context menu all lead to the same step, delete and close
' routines. The timer repeats whichever direction was stepped last. Deleting goes through the
' shell, then removes the picture from the main window's thumbnails and from the list, and redraws
' at the same position. The mouse cursor is hidden while the show runs and shown around dialogs
' and the menu, using a counter kept level with the Windows cursor display count.
Imports System.IO

Namespace PhotoStamper
Public Class SlideShow
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' index is the position in picturesList; curImage, prevImage and nextImage hold the pictures
    ''' at index and at its wrapped neighbours; slideNext is the direction the timer repeats.
    ''' </summary>
    Private index As Int16, curImage As Bitmap = Nothing, prevImage As Bitmap = Nothing, nextImage As Bitmap = Nothing, autoSlide As Boolean, slideNext As Boolean = True
    Private picturesList As ArrayList

    ''' <summary>
    ''' The cursor is hidden here, and SlideShow_Closed shows it again when the form closes.
    ''' </summary>
    Public Sub New(ByVal index As Int16, ByVal autoSlide As Boolean, ByVal picturesList As ArrayList)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        SetCursorState(CursorEnum.Hide)
        ContextMenuStrip1.Opacity = 0.8

        Me.picturesList = picturesList
        Me.index = index
        Me.autoSlide = autoSlide
        Timer1.Interval = PhotoStamper.slideShowInterval
    End Sub

    Private Overloads Sub SlideShow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showCurImage()
    End Sub
    ''' <summary>
    ''' Reads the file at the given list position into memory and builds the picture from that
    ''' stream; when the engraving box is checked, the result is replaced by the stamped copy, which
    ''' gets the bare file name.
    ''' </summary>
    Private Overloads Function loadImage(ByVal index As Int16) As Bitmap
        Dim memoryStream As IO.MemoryStream = PhotoStamper.loadImageInMemory(CStr(picturesList.Item(index).fileName))

        loadImage = Image.FromStream(memoryStream)
        If PhotoStamper.objPhotoStamper.RibbonCheckBoxShowEngraved.Checked = True Then
            loadImage = PhotoStamper.objPhotoStamper.stampImage(loadImage, Path.GetFileName(CStr(picturesList.Item(index).fileName)))
            ' Once drawn on, the picture no longer reads the stream; an unstamped one reads it as
            ' long as it lives.
            memoryStream.Close()
        End If
    End Function

    Private Overloads Sub SlideShow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
            Case System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Decimal
                deletePic()
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.PageUp
                showPrevImage()
            Case System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Next
                showNextImage()
        End Select
    End Sub
    ''' <summary>
    ''' Wraps at the start: with 5 pictures, index 0 gives 4.
    ''' </summary>
    Private Overloads Function getPrevIndex() As Integer
        If index = 0 Then
            getPrevIndex = picturesList.Count - 1
        Else
            getPrevIndex = index - 1
        End If
    End Function
    ''' <summary>
    ''' Wraps at the end: with 5 pictures, index 4 gives 0. With a single picture, both neighbours
    ''' are index 0, so the same file is loaded three times.
    ''' </summary>
    Private Overloads Function getNextIndex() As Integer
        If index = picturesList.Count - 1 Then
            getNextIndex = 0
        Else
            getNextIndex = index + 1
        End If
    End Function
    ''' <summary>
    ''' Redraws from scratch at index. A curImage that is still set is reused. Both neighbours are
    ''' always reloaded, which matters after a delete has shifted the list. An empty list closes the
    ''' form instead.
    ''' </summary>
    Private Overloads Sub showCurImage()
        Timer1.Stop()

        If picturesList.Count = 0 Then
            Me.Close()
            Exit Sub
        End If

        If curImage Is Nothing Then
            curImage = loadImage(index)
        End If
        PictureBox1.Image = curImage
        PictureBox1.Refresh()
        If nextImage IsNot Nothing Then nextImage.Dispose()
        nextImage = loadImage(getNextIndex())
        If prevImage IsNot Nothing Then prevImage.Dispose()
        prevImage = loadImage(getPrevIndex())
        slideNext = True
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Moves one step forward, with each picture moving over one slot. The old previous picture is
    ''' disposed, the current one becomes the previous one, the preloaded next one is shown, and
    ''' only the new next one is loaded. Example: going from index 2 to 3 of 5 keeps picture 2 as
    ''' previous and loads picture 4.
    ''' </summary>
    Private Overloads Sub showNextImage()
        Timer1.Stop()
        index = getNextIndex()
        If prevImage IsNot Nothing Then prevImage.Dispose()
        prevImage = curImage
        If nextImage Is Nothing Then
            curImage = loadImage(index)
        Else
            curImage = nextImage
        End If
        PictureBox1.Image = curImage
        PictureBox1.Refresh()
        nextImage = loadImage(getNextIndex())
        slideNext = True
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Mirror of showNextImage. Clearing slideNext makes the timer keep stepping backwards after a
    ''' manual step back.
    ''' </summary>
    Private Overloads Sub showPrevImage()
        Timer1.Stop()
        index = getPrevIndex()
        If nextImage IsNot Nothing Then nextImage.Dispose()
        nextImage = curImage
        If prevImage Is Nothing Then
            curImage = loadImage(index)
        Else
            curImage = prevImage
        End If
        PictureBox1.Image = curImage
        PictureBox1.Refresh()
        prevImage = loadImage(getPrevIndex())
        slideNext = False
        Timer1.Start()
    End Sub

    Private Overloads Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Overloads Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        deletePic()
    End Sub
    ''' <summary>
    ''' The timer is stopped so that no step changes index while the shell delete, or any dialog it
    ''' raises, is open.
    ''' </summary>
    Private Overloads Sub deletePic()
        'hack to prevent keydown
        Timer1.Stop()

        SetCursorState(CursorEnum.Show)

        Dim fileName As String = picturesList.Item(index).fileName
        Try
            WinAPI.Shell32.DeleteFile(Me.Handle, fileName & vbNullChar, PhotoStamper.objPhotoStamper.currentUseRecycleBin)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Delete error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        SetCursorState(CursorEnum.Hide)

        ' Success is judged by the file being gone, not by the call, so a failed or refused delete
        ' leaves the list and the display unchanged.
        If Not System.IO.File.Exists(fileName) Then
            ' The thumbnail is found by its file name key, then removed, and the indexes after it
            ' are updated.
            Dim thumbnailIndex As Int16 = PhotoStamper.objPhotoStamper.ImageListView1.Items(Path.GetFileName(fileName)).Index
            PhotoStamper.objPhotoStamper.removeThumbnailItem(thumbnailIndex)
            PhotoStamper.objPhotoStamper.refreshImageIndexes(thumbnailIndex)

            picturesList.RemoveAt(index)

            If picturesList.Count = 0 Then
                Me.Close()
                Exit Sub
            Else
                ' Deleting the last picture wraps to the first. In any other case, the picture
                ' that slid into this position is shown.
                If index > picturesList.Count - 1 Then
                    index = 0
                End If
                ' Clearing curImage forces showCurImage to load the picture now at index instead
                ' of redisplaying the deleted one.
                curImage.Dispose()
                curImage = Nothing
                Me.showCurImage()
            End If
        End If

        'restart timer
        Timer1.Start()
    End Sub
    Private Overloads Sub SlideShow_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        SetCursorState(CursorEnum.Show)
    End Sub
    ''' <summary>
    ''' The timer also runs when autoSlide is off, but its ticks then do nothing.
    ''' </summary>
    Private Overloads Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If autoSlide Then
            If slideNext Then
                showNextImage()
            Else
                showPrevImage()
            End If
        End If
    End Sub

    Private Overloads Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Overloads Sub ExifDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExifDataToolStripMenuItem.Click
        SetCursorState(CursorEnum.Show)

        ' The timer may move on while the dialog is open, so the picture's name is kept.
        Dim fileName As String = CStr(picturesList.Item(index).fileName)
        Dim frm As New ExifWindow(fileName)
        ' A Yes result from the dialog refreshes that file's thumbnail in the main window.
        If frm.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
            PhotoStamper.invalidateSingleThumbnail(fileName)
        End If
        frm.Dispose()

        SetCursorState(CursorEnum.Hide)
    End Sub
    Private Overloads Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        deletePic()
    End Sub

    Private Overloads Sub ContextMenuStrip1_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed

    End Sub

    ''' <summary>
    ''' Balances Opening: the cursor is hidden again and the timer resumes.
    ''' </summary>
    Private Overloads Sub ContextMenuStrip1_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles ContextMenuStrip1.Closing
        SetCursorState(CursorEnum.Hide)
        Timer1.Start()
    End Sub
    Private Overloads Sub ContextMenuStrip1_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Opened

    End Sub
    ''' <summary>
    ''' Pauses the timer and shows the menu centred on the form; for example, a form 1024 wide and a
    ''' menu 200 wide give x = 412.
    ''' </summary>
    Private Overloads Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Timer1.Stop()
        ContextMenuStrip1.Show(Me, New Point(CInt((Me.Width - ContextMenuStrip1.Width) / 2), CInt((Me.Height - ContextMenuStrip1.Height) / 2)))
        SetCursorState(CursorEnum.Show)
    End Sub

    ''' <summary>
    ''' Show is -1 so that CBool gives True and Hide gives False. Toggle flips the last requested
    ''' state.
    ''' </summary>
    Private Enum CursorEnum
        Hide = 0
        Show = -1
        Toggle = 2
    End Enum
    Private Declare Function ShowCursor Lib "user32" (ByVal bShow As Integer) As Integer
    ' Purpose : Cursor State Sub
    Private blnMvCursorState As Boolean
    Private lngMvInternalCounter As Long
    ''' <summary>
    ''' ShowCursor moves the display count up or down by one and returns it; the cursor is visible
    ''' while the count is zero or more. The target count is 0 to show the cursor or -1 to hide it.
    ''' The first call steps against ShowState and so reads the real count, and the loop then steps
    ''' toward the target. Example: hiding from a count of 0 takes the first call to 1, then two
    ''' decreases to reach -1.
    ''' </summary>
    Private Overloads Function SetCursorState(Optional ByVal enmVvOverRide As CursorEnum = CursorEnum.Toggle) As Boolean
        ' Purpose : Function to Show hide Cursor using Win API
        ' nb      : Applications should balance cursor calls e.g sub takes +1 and releases -1
        If enmVvOverRide = CursorEnum.Toggle Then
            blnMvCursorState = Not blnMvCursorState
        Else
            blnMvCursorState = CBool(enmVvOverRide)
        End If
        Dim ShowState As Boolean
        Dim TargCount As Long
        If blnMvCursorState Then
            ShowState = IIf(lngMvInternalCounter > 0, False, True)
            TargCount = 0
        Else
            ShowState = IIf(lngMvInternalCounter > -1, False, True)
            TargCount = -1
        End If
        lngMvInternalCounter = ShowCursor(CInt(Not ShowState))
        While lngMvInternalCounter <> TargCount
            lngMvInternalCounter = ShowCursor(CInt(ShowState))
        End While
    End Function
End Class
End Namespace
