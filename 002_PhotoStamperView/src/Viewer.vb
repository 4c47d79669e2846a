' Shows the JPEG photos in the folder of the file given on the command line, one at a time and
' starting with that file. The user can step through them with wrap-around, delete one, or reveal
' it in Explorer. The constructor builds FileList once. DisplayPics, LoadNext and LoadPrior keep
' three decoded bitmaps (prior, current and next), so each step shows a ready image and decodes
' only the new neighbour. GetBitMap does all decoding and corrects the EXIF orientation. The mouse
' cursor stays hidden while viewing and is shown only around dialogs and the context menu, through
' ShowCursor, which drives the system cursor counter to a fixed value.
Imports System.ComponentModel
Imports WinAPI.Shell32

Partial Public Class Viewer
	Inherits Form


	''' <summary>
	''' Position in FileList of the photo on screen; the three bitmaps around it form a rolling
	''' cache, and each refill disposes the bitmap it replaces.
	''' </summary>
	Private iCurIndex As Short
	Dim bCurrent As Bitmap = Nothing, bPrev As Bitmap = Nothing, bNext As Bitmap = Nothing
	Private FileList As ArrayList = New ArrayList

	''' <summary>
	''' user32 ShowCursor raises or lowers the system display counter and returns its new value; the
	''' cursor is visible while the counter is zero or above.
	''' </summary>
	Private Declare Function ShowCursorApi Lib "user32" Alias "ShowCursor" (ByVal bShow As Integer) As Integer

	Sub New()
		MyBase.New()
		InitializeComponent()

		Dim fpPath As String = Nothing
		Dim args() As String = Environment.GetCommandLineArgs()
		' Only the first argument is used; if it is missing or is not an existing file, fpPath
		' stays Nothing.
		If args.Length > 1 Then
			Dim fPath As String = args(1)
			If IO.File.Exists(fPath) Then
				fpPath = IO.Path.GetDirectoryName(fPath)
			End If
		End If

		' Without a photo to start from there is no folder, and nothing to show.
		Dim dirFiles() As String = If(fpPath Is Nothing, New String() {}, System.IO.Directory.GetFiles(fpPath, "*.jp*"))

		For iPos As Short = 0 To dirFiles.Length - 1
			Dim fName As String = dirFiles(iPos).ToLower
			' The "*.jp*" pattern also matches other extensions such as ".jpe" or ".jpgx";
			' this check drops them.
			If fName.EndsWith(".jpg") OrElse fName.EndsWith(".jpeg") Then
				' GetFiles already returns paths that include the folder, so Combine gives back
				' dirFiles(iPos) unchanged.
				Dim fPath As String = System.IO.Path.Combine(fpPath, dirFiles(iPos))
				Dim iListIndex As Integer = FileList.Add(fPath)
				' The match is an exact, case-sensitive string comparison; if the argument is
				' written differently, iCurIndex keeps its default 0 and viewing starts at the
				' first photo.
				If fPath.Equals(args(1)) Then iCurIndex = iListIndex
			End If
		Next
		ShowCursor(CursorMode.Hide)


		ContextMenuStrip1.Opacity = 0.8
	End Sub

	<STAThread()> Public Shared Sub Main()
		Application.Run(My.Forms.Viewer)
	End Sub

	Private Sub Viewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		DisplayPics()
	End Sub

	Private Function GetBitMap(ByVal index As Short) As Bitmap
		Dim b As Bitmap = Nothing
		Try
			' Image.FromFile keeps the file open until the image is disposed; copying into a new
			' Bitmap before the Using ends lets the file close, so a cached photo can still be
			' deleted.
			Using img As Bitmap = DirectCast(Image.FromFile(CStr(FileList(index))), Bitmap)
				Dim pexif = New OrientationReader(img)
				' Each case turns the stored orientation upright; for example, RightTop needs a
				' plain 90-degree clockwise turn.
				Select Case pexif.GetOrientation

					' no change for this orientation
					Case OrientationReader.Orientations.TopLeft : ' do nothing

					Case OrientationReader.Orientations.TopRight
						img.RotateFlip(RotateFlipType.RotateNoneFlipX)

					Case OrientationReader.Orientations.BottomRight
						img.RotateFlip(RotateFlipType.Rotate180FlipNone)

					Case OrientationReader.Orientations.BottomLeft
						img.RotateFlip(RotateFlipType.Rotate180FlipX)

					Case OrientationReader.Orientations.LeftTop
						img.RotateFlip(RotateFlipType.Rotate90FlipX)

					Case OrientationReader.Orientations.RightTop
						img.RotateFlip(RotateFlipType.Rotate90FlipNone)

					Case OrientationReader.Orientations.RightBottom
						img.RotateFlip(RotateFlipType.Rotate270FlipX)

					Case OrientationReader.Orientations.LeftBottom
						img.RotateFlip(RotateFlipType.Rotate270FlipNone)

				End Select
				b = New Bitmap(img)
			End Using

		Catch ex As Exception
			' Any failure yields a placeholder with an error message instead of Nothing, so
			' callers always get a bitmap to show and later dispose.
			b = New Bitmap(800, 600)
			Using g As Graphics = Graphics.FromImage(b), f As New Font("Times New Roman", 16)
				g.DrawString("Error loading image...", f, Brushes.OrangeRed, 20, 20)
			End Using
		End Try
		Return b

	End Function


	Private Sub Viewer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case e.KeyCode
			Case Keys.Escape : Me.Close()
			Case Keys.Delete, Keys.Decimal : DeleteCurrentPhoto()
			Case Keys.Left, Keys.Up, Keys.PageUp : LoadPrior()
			Case Keys.Right, Keys.Down, Keys.PageDown : LoadNext()
			Case Keys.Enter : ShowInExplorer()
		End Select
	End Sub

	Private Sub ShowInExplorer()
		' Chr(34) quotes the path, so a folder with spaces reaches Explorer's /select switch as
		' one argument.
		Shell("Explorer.exe /select," & Chr(34) & FileList(iCurIndex) & Chr(34), AppWinStyle.NormalFocus)
		Me.Close()

	End Sub

	Private Function getPriorIndex() As Integer
		' Wraps around: with 5 photos, prior of 0 is 4 and next of 4 is 0; with 1 photo, both give
		' the current index.
		If iCurIndex = 0 Then Return FileList.Count - 1
		Return iCurIndex - 1
	End Function
	Private Function getNextIndex() As Integer
		If iCurIndex = FileList.Count - 1 Then Return 0
		Return iCurIndex + 1
	End Function

	Private Sub DisplayPics()
		' Mono cannot close a form while it loads: the close waits till the form is shown.
		If FileList.Count = 0 Then Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close)) : Return
		' Reuses a cached current bitmap, which DeleteCurrentPhoto clears to force a reload; both
		' neighbours are always decoded anew.
		If bCurrent Is Nothing Then bCurrent = GetBitMap(iCurIndex)
		PictureBox1.Image = bCurrent
		PictureBox1.Refresh()
		If bNext IsNot Nothing Then bNext.Dispose()
		bNext = GetBitMap(getNextIndex)
		If bPrev IsNot Nothing Then bPrev.Dispose()
		bPrev = GetBitMap(getPriorIndex)
	End Sub

	Private Sub LoadNext()
		' Shifts the cache forward: the old prior is disposed, current becomes prior, the
		' preloaded next becomes current, and only the new next is decoded, after the picture is
		' on screen.
		iCurIndex = getNextIndex()
		If bPrev IsNot Nothing Then bPrev.Dispose()
		bPrev = bCurrent
		If bNext Is Nothing Then
			bCurrent = GetBitMap(iCurIndex)
		Else
			bCurrent = bNext
		End If
		PictureBox1.Image = bCurrent
		PictureBox1.Refresh()
		bNext = GetBitMap(getNextIndex)
	End Sub

	Private Sub LoadPrior()
		' Mirror of LoadNext: the old next is disposed, current becomes next, prior becomes
		' current, and only the new prior is decoded.
		iCurIndex = Me.getPriorIndex
		If bNext IsNot Nothing Then bNext.Dispose()
		bNext = bCurrent
		If bPrev Is Nothing Then
			bCurrent = GetBitMap(iCurIndex)
		Else
			bCurrent = bPrev
		End If
		PictureBox1.Image = bCurrent
		PictureBox1.Refresh()
		bPrev = GetBitMap(getPriorIndex)

	End Sub

#Region " Menu Handlers "
	Private Sub ExitMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Private Sub DeleteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		DeleteCurrentPhoto()
	End Sub
#End Region
	Private Sub DeleteCurrentPhoto()
		' The cursor is shown for any confirm or error dialog and hidden again afterwards.
		ShowCursor(CursorMode.Show)
		Dim sFile As String = FileList.Item(iCurIndex)
		Try
			DeleteFile(Me.Handle, sFile & vbNullChar, True)
		Catch ex As Exception
			MessageBox.Show(Me, ex.Message, "Error Deleting File", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
		ShowCursor(CursorMode.Hide)

		' Success is judged by whether the file is gone, so a cancelled or failed delete leaves
		' the list and cache unchanged.
		If IO.File.Exists(sFile) = False Then
			FileList.RemoveAt(iCurIndex)
			If FileList.Count = 0 Then
				Me.Close()
			Else
				' Deleting the last photo wraps to the first: with 5 photos, deleting index 4
				' leaves 4, so index 0 is shown.
				If iCurIndex > FileList.Count - 1 Then iCurIndex = 0
				bCurrent.Dispose()
				bCurrent = Nothing
				DisplayPics()
			End If

		End If

	End Sub

	Private Sub Viewer_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		ShowCursor(CursorMode.Show)
	End Sub

	Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
		Me.Close()
	End Sub

	Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
		DeleteCurrentPhoto()
	End Sub

	Private Sub ContextMenuStrip1_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ContextMenuStrip1.Closed

	End Sub

	Private Sub ContextMenuStrip1_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles ContextMenuStrip1.Closing
		ShowCursor(CursorMode.Hide)
	End Sub

	Private Sub ContextMenuStrip1_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Opened

	End Sub
	Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
		' Showing the menu raises Opening again, which Mono does not stop: that one goes on, and
		' this one, at the mouse, ends.
		Static centring As Boolean
		If centring Then Return
		centring = True
		' With a form 1000 wide and a menu 200 wide, the menu is placed at x 400; cancelling the
		' original opening stops the copy at the mouse.
		ContextMenuStrip1.Show(Me, New Point(CInt((Me.Width - ContextMenuStrip1.Width) / 2), CInt((Me.Height - ContextMenuStrip1.Height) / 2)))
		centring = False
		e.Cancel = True
		ShowCursor(CursorMode.Show)
	End Sub

	Private bCursorVisible As Boolean
	Private lCursorCount As Long
	Private Function ShowCursor(ByVal state As CursorMode) As Boolean
		If state = CursorMode.Toggle Then
			' Toggle flips the remembered state; any other mode is converted to Boolean, where
			' nonzero means visible.
			bCursorVisible = bCursorVisible Xor True
		Else
			bCursorVisible = CBool(state)
		End If
		Dim bRaise As Boolean
		Dim lTargetCount As Long
		If bCursorVisible Then
			' The target counter is 0 when visible and -1 when hidden, the values on each side of
			' the visibility threshold.
			bRaise = lCursorCount <= 0
			lTargetCount = 0
		Else
			bRaise = lCursorCount <= -1
			lTargetCount = -1
		End If
		' The first call moves the counter one step, opposite to what the cached count suggests,
		' to learn its real value; the loop then steps it to the target. For example, hiding with
		' the real counter at 0 goes 1, 0, -1.
		lCursorCount = ShowCursorApi(Not bRaise)
		While lCursorCount <> lTargetCount
			lCursorCount = ShowCursorApi(bRaise)
		End While
	End Function

	Private Sub ExploreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExploreToolStripMenuItem.Click
		ShowInExplorer()
	End Sub
End Class
