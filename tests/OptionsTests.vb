Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' 003's Options window, created as the Options button creates it, over the main window.
''' </summary>
Public Class OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' The main window is built as a field initializer, before the Options window is created over
    ''' it; OK saves into shared members of its class.
    ''' </summary>
    Private ReadOnly window As New PhotoStamper.PhotoStamper()
    ''' <summary>
    ''' Typed only as Form because its class is loaded by name from another assembly, so each
    ''' control is reached by field name through Control(Of T).
    ''' </summary>
    Private ReadOnly options As Form

    Public Sub New()
        ' Clears any Explorer folder entry left by an earlier run, so chkShellMenu is tested from
        ' nothing; False makes a missing key no error.
        Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\PhotoStamper", False)
        ' Passing True to Type.GetType makes a missing assembly or type throw here; the two False
        ' values are passed to the window's constructor.
        options = Activator.CreateInstance(Type.GetType("PhotoStamper.OptionsWindow, PhotoStamperOptions", True), False, False)
        options.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        options.Dispose()
        window.Dispose()
        Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\PhotoStamper", False)
    End Sub

    ''' <summary>
    ''' Reads a private field by name through Member and casts it, which also reaches non-control
    ''' fields such as the camera DataTable.
    ''' </summary>
    Private Function Control(Of T)(ByVal name As String) As T
        Return CType(Member(options, name), T)
    End Function

    <Fact>
    Public Sub OkSavesTheOptionsAndTheExplorerEntry()
        ' Index 1 is the entry that saves as HH:mm:ss, as the first assert checks.
        Control(Of ComboBox)("cmbTimeFormat").SelectedIndex = 1
        Control(Of CheckBox)("chkUseRecycleBin").Checked = False
        Control(Of NumericUpDown)("numFontSize").Value = 150
        Control(Of ComboBox)("cmbStampLocation").SelectedIndex = 0
        Dim interval As NumericUpDown = Control(Of NumericUpDown)("numInterval")
        ' At its maximum the interval is saved in milliseconds, so a Maximum of 60 would be read
        ' back as 60000.
        interval.Value = interval.Maximum
        ' A camera as the grid adds it: a name and a folder, its two check boxes untouched.
        Dim cameras As Data.DataTable = Control(Of Data.DataTable)("cameraTable")
        Dim camera As Data.DataRow = cameras.NewRow()
        camera("Camera") = "Cam"
        camera("Path") = "/media/cam"
        cameras.Rows.Add(camera)
        Control(Of CheckBox)("chkShellMenu").Checked = True
        Control(Of Button)("ButtonOK").PerformClick()
        ' Restore Defaults sits in Finally because the saved options are shared and would
        ' otherwise leak into later tests when an assert fails.
        Try
            Assert.Equal("HH:mm:ss", PhotoStamper.PhotoStamper.timeFormat)
            Assert.False(PhotoStamper.PhotoStamper.useRecycleBin)
            Assert.Equal(150, PhotoStamper.PhotoStamper.stampFontSize)
            Assert.Equal(PhotoStamper.PhotoStamper.StampLocations.TopLeft, PhotoStamper.PhotoStamper.stampLocation)
            Assert.Equal(CInt(interval.Maximum) * 1000, PhotoStamper.PhotoStamper.slideShowInterval)
            Assert.Equal({"Cam"}, PhotoStamper.PhotoStamper.cameraNames.Cast(Of String))
            Assert.Equal({False, False}, {PhotoStamper.PhotoStamper.cameraSubdirs(0), PhotoStamper.PhotoStamper.cameraDelete(0)})
            Assert.Equal("Browse with Photo Stamper", Registry.ClassesRoot.OpenSubKey("Folder\shell\PhotoStamper").GetValue(""))
        Finally
            Using again As Form = Activator.CreateInstance(options.GetType(), False, False)
                again.Show()
                CType(Member(again, "ButtonRestoreDefaults"), Button).PerformClick()
            End Using
        End Try
        ' Restore Defaults puts every option back.
        Assert.Equal("MM/dd/yyyy", PhotoStamper.PhotoStamper.dateFormat)
        Assert.Equal("HH:mm", PhotoStamper.PhotoStamper.timeFormat)
        Assert.True(PhotoStamper.PhotoStamper.useRecycleBin)
        Assert.Equal(100, PhotoStamper.PhotoStamper.stampFontSize)
        Assert.Equal(PhotoStamper.PhotoStamper.StampLocations.BottomRight, PhotoStamper.PhotoStamper.stampLocation)
    End Sub

    <Fact>
    Public Sub UpAndDownMoveTheSelectedEntryOfTheirList()
        Dim info As CheckedListBox = Control(Of CheckedListBox)("ShowInfoList")
        Dim second As Object = info.Items(1)
        Control(Of TabControl)("OptionsTabs").SelectedTab = CType(info.Parent, TabPage)
        info.SelectedIndex = 1
        Control(Of Button)("btnShowInfoUp").PerformClick()
        ' Up moves the selected second item to index 0, then Down moves it back to 1.
        Assert.Equal(0, info.Items.IndexOf(second))
        Control(Of Button)("btnShowInfoDown").PerformClick()
        Assert.Equal(1, info.Items.IndexOf(second))

        ' The cameras' menu, opened with the right button on the second row.
        Dim cameras As Data.DataTable = Control(Of Data.DataTable)("cameraTable")
        ' Rows are given in column order: name, two flags, folder. Clearing first leaves exactly
        ' two rows, so row 1 is the last.
        cameras.Clear()
        cameras.Rows.Add("A", False, False, "/media/a")
        cameras.Rows.Add("B", False, False, "/media/b")
        Dim grid As DataGrid = Control(Of DataGrid)("dataViewer")
        Control(Of TabControl)("OptionsTabs").SelectedTab = CType(grid.Parent, TabPage)
        Dim row As Rectangle = grid.GetCellBounds(1, 0)
        ' The private mouse handler is called directly with a right-button press two pixels inside
        ' row 1, column 0; Member finds it by name and by its two arguments.
        Member(options, "OnGridMouseDown", grid, New MouseEventArgs(MouseButtons.Right, 1, row.X + 2, row.Y + 2, 0))
        Dim up As ToolStripMenuItem = Control(Of ToolStripMenuItem)("UpItem")
        Dim down As ToolStripMenuItem = Control(Of ToolStripMenuItem)("DownItem")
        Assert.Equal({True, False}, {up.Available, down.Available})
        up.PerformClick()
        Assert.Equal({"B", "A"}, cameras.Rows.Cast(Of Data.DataRow).Select(Function(r) r("Camera")))
        ' A camera's name cannot be cleared.
        cameras.Rows(0)("Camera") = " "
        Assert.Equal("B", cameras.Rows(0)("Camera"))
    End Sub

End Class
