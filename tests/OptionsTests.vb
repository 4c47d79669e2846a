Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' 003's Options window, created as the Options button creates it, over the main window.
''' </summary>
Public Class OptionsTests
    Implements IDisposable

    Private ReadOnly window As New PhotoStamper.PhotoStamper()
    Private ReadOnly options As Form

    Public Sub New()
        Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\PhotoStamper", False)
        options = Activator.CreateInstance(Type.GetType("PhotoStamper.OptionsWindow, PhotoStamperOptions", True), False, False)
        options.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        options.Dispose()
        window.Dispose()
        Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\PhotoStamper", False)
    End Sub

    Private Function Control(Of T)(ByVal name As String) As T
        Return CType(Member(options, name), T)
    End Function

    <Fact>
    Public Sub OkSavesTheOptionsAndTheExplorerEntry()
        Control(Of ComboBox)("cmbTimeFormat").SelectedIndex = 1
        Control(Of CheckBox)("chkUseRecycleBin").Checked = False
        Control(Of NumericUpDown)("numFontSize").Value = 150
        Control(Of ComboBox)("cmbStampLocation").SelectedIndex = 0
        Dim cameras As Data.DataTable = Control(Of Data.DataTable)("tabelData")
        cameras.Rows.Add("Cam", True, False, "/media/cam")
        Control(Of CheckBox)("btnExecApply").Checked = True
        Control(Of Button)("_Button80").PerformClick()
        Try
            Assert.Equal("HH:mm:ss", PhotoStamper.PhotoStamper.timeFormat)
            Assert.False(PhotoStamper.PhotoStamper.useRecycleBin)
            Assert.Equal(150, PhotoStamper.PhotoStamper.stampFontSize)
            Assert.Equal(PhotoStamper.PhotoStamper.StampLocations.TopLeft, PhotoStamper.PhotoStamper.stampLocation)
            Assert.Equal({"Cam"}, PhotoStamper.PhotoStamper.cameraNames.Cast(Of String))
            Assert.Equal("Browse with Photo Stamper", Registry.ClassesRoot.OpenSubKey("Folder\shell\PhotoStamper").GetValue(""))
        Finally
            Using again As Form = Activator.CreateInstance(options.GetType(), False, False)
                again.Show()
                CType(Member(again, "_Button83"), Button).PerformClick()
            End Using
        End Try
        ' Restore Defaults puts every option back.
        Assert.Equal("MM/dd/yyyy", PhotoStamper.PhotoStamper.dateFormat)
        Assert.Equal("HH:mm", PhotoStamper.PhotoStamper.timeFormat)
        Assert.True(PhotoStamper.PhotoStamper.useRecycleBin)
        Assert.Equal(100, PhotoStamper.PhotoStamper.stampFontSize)
        Assert.Equal(PhotoStamper.PhotoStamper.StampLocations.BottomRight, PhotoStamper.PhotoStamper.stampLocation)
    End Sub

End Class
