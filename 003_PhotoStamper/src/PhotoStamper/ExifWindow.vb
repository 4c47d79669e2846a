Imports System.IO

Namespace PhotoStamper
Public Class ExifWindow
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        updateExifData()
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private fileName As String
    Sub New(ByVal fileName As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Kept so that updateExifData can rewrite the same file the dialog was opened on.
        Me.fileName = fileName
        Text = Text & " " & Path.GetFileName(fileName)

        ' Add any initialization after the InitializeComponent() call.
        Using myImage As Bitmap = Image.FromFile(fileName)
            Dim exifData As New Exif(myImage)
            TextBoxTitle.Text = exifData.Title
            TextBoxCopyright.Text = exifData.Copyright
            TextBoxDescription.Text = exifData.Description
        End Using
    End Sub

    Private Sub updateExifData()
        Dim originalImageStream As Stream = loadImageInMemory(fileName)
        Dim myImage As Bitmap = Bitmap.FromStream(originalImageStream)
        Dim exifData As Exif = New Exif(myImage)
        Dim exifItems As Exif.PropertyItems = exifData.GetPropertyItems()
        exifData.Title = TextBoxTitle.Text
        exifData.Copyright = TextBoxCopyright.Text
        exifData.Description = TextBoxDescription.Text
        ' Overwrites the source file, reusing the quality value taken from the property items
        ' before the three fields were changed.
        SaveJPEG(myImage, fileName, exifItems.Quality)
        myImage.Dispose()
        originalImageStream.Close()
    End Sub
End Class
End Namespace
