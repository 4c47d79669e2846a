Imports ExifLib

Public NotInheritable Class PhotoInfoForm

    Private m_FileName As String

    Sub New(ByVal aImageFileName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_FileName = aImageFileName
        Me.Text = Me.Text & ": " & System.IO.Path.GetFileName(aImageFileName)
        ' Image.FromFile holds the file open until the bitmap is disposed, so the Using releases
        ' it before OK rewrites the same file.
        Using objBitmap As System.Drawing.Bitmap = CType(System.Drawing.Image.FromFile(aImageFileName), System.Drawing.Bitmap)
            Dim objExifData As New ExifLib.Exif(objBitmap)
            Me.TextBoxTitle.Text = objExifData.Title
            Me.TextBoxCopyright.Text = objExifData.Copyright
            Me.TextBoxDescription.Text = objExifData.Description
            Me.TextBoxLatitude.Text = objExifData.GpsLatitude
            Me.TextBoxLongitude.Text = objExifData.GpsLongitude
        End Using
    End Sub

    ''' <summary>
    ''' Writes the title, copyright and description into the photo; Yes tells the caller it changed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The bitmap is built from a MemoryStream rather than the file, so the file is free for
        ' SaveJPEG to overwrite; the stream stays open with the bitmap inside the Using.
        Using stream As IO.MemoryStream = PhotoStamper.PhotoStamper.loadImageInMemory(m_FileName), photo As New Bitmap(stream)
            Dim objExifData As New ExifLib.Exif(photo)
            ' Quality is read before the edits so the rewritten file keeps its compression
            ' setting.
            Dim quality As Long = objExifData.GetPropertyItems().Quality
            objExifData.Title = Me.TextBoxTitle.Text
            objExifData.Copyright = Me.TextBoxCopyright.Text
            objExifData.Description = Me.TextBoxDescription.Text
            PhotoStamper.PhotoStamper.SaveJPEG(photo, m_FileName, quality)
        End Using
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
