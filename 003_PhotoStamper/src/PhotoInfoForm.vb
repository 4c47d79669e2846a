Imports ExifLib

Public NotInheritable Class PhotoInfoForm

    Private m_FileName As String

    Sub New(ByVal aImageFileName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_FileName = aImageFileName
        ' Only the file name goes in the caption, not the full path.
        Me.Text = Me.Text & ": " & System.IO.Path.GetFileName(aImageFileName)
        ' The bitmap is disposed once the fields are read, so the image file is not kept locked
        ' while the dialog stays open.
        Using objBitmap As System.Drawing.Bitmap = CType(System.Drawing.Image.FromFile(aImageFileName), System.Drawing.Bitmap)
            Dim objExifData As New ExifLib.Exif(objBitmap)
            Me.TextBoxTitle.Text = objExifData.Title
            Me.TextBoxCopyright.Text = objExifData.Copyright
            Me.TextBoxDescription.Text = objExifData.Description
            Me.TextBoxLatitude.Text = objExifData.GpsLatitude
            Me.TextBoxLongitude.Text = objExifData.GpsLongitude
        End Using
    End Sub

End Class
