' Declares a ribbon-style main form's control fields and the settings its code reads, as one part
' of a partial class. The default colors and the default info table come first, so the working
' option fields below can copy them when the class initializes. All text defaults are fetched
' through StringLookup.Lookup with numeric keys rather than written as literals. The option fields
' are Shared, so every instance of the form reads and writes one set of values. The WithEvents
' control fields belong to each instance and let handlers elsewhere in the class bind to them
' through Handles clauses.
Imports WinAPI
Imports Manina.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D
Imports ExifLib
Imports System.Globalization
Imports ExpTreeLib
Imports System.Drawing.Printing

Namespace PhotoStamper
Partial Public Class PhotoStamper
    Inherits System.Windows.Forms.RibbonForm

#Region "Constants"
    ''' <summary>
    ''' Shared initializers run in declaration order, so these defaults must stay above textColor,
    ''' outlineColor and showInfo, which read them during class initialization.
    ''' </summary>
    Friend Shared defaultTextColor As Color = Color.Orange
    Friend Shared defaultOutlineColor As Color = Color.Black
    ''' <summary>
    ''' A 22-row, two-column table: each row pairs a looked-up string with a Boolean that implicit
    ''' conversion stores as its String form. The first nine rows are True and the remaining
    ''' thirteen are False.
    ''' </summary>
    Friend Shared defaultShowInfo(,) As String = {{StringLookup.Lookup(698418079), True}, {StringLookup.Lookup(698418146), True}, {StringLookup.Lookup(698418166), True}, {StringLookup.Lookup(698418126), True}, {StringLookup.Lookup(698418138), True}, {StringLookup.Lookup(698417712), True}, {StringLookup.Lookup(698417671), True}, {StringLookup.Lookup(698417675), True}, {StringLookup.Lookup(698417773), True}, {StringLookup.Lookup(698422888), False}, {StringLookup.Lookup(698417789), False}, {StringLookup.Lookup(698417742), False}, {StringLookup.Lookup(698432683), False}, {StringLookup.Lookup(698432526), False}, {StringLookup.Lookup(698432536), False}, {StringLookup.Lookup(698417752), False}, {StringLookup.Lookup(698417839), False}, {StringLookup.Lookup(698417798), False}, {StringLookup.Lookup(698417810), False}, {StringLookup.Lookup(698417897), False}, {StringLookup.Lookup(698417860), False}, {StringLookup.Lookup(698417864), False}}

#End Region


#Region "RenameTextBox"

    ''' <summary>
    ''' With WithEvents, assigning a new TextBox to this field detaches any Handles-bound handlers
    ''' from the old box and attaches them to the new one.
    ''' </summary>
    Protected WithEvents textBoxRename As System.Windows.Forms.TextBox

#End Region


#Region "FileMenu"

    ''' <summary>
    ''' These fields are Friend, so other code in the assembly can reach the menus and status
    ''' controls directly.
    ''' </summary>
    Friend WithEvents MainContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EraseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ElapsedLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The print dialog, the document and the preview window are held together so that one
    ''' PrintDocument can be both previewed and sent to a printer.
    ''' </summary>
    Friend WithEvents PrintOptionsDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintJob As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewWindow As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TrashMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotateMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region

#Region "ContextMenu"

    ''' <summary>
    ''' Every entry of the thumbnail context menu is a WithEvents field of its own, so each item's
    ''' Click event can be handled separately.
    ''' </summary>
    Friend WithEvents ThumbnailContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextDeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparatorLine As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextStampMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextDeleteAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextOpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPropertiesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextEmailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextShareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSendMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextRotateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextUploadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextDownloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PreviewSplitter As System.Windows.Forms.Splitter
    Friend WithEvents ContextSaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextRefreshMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region

#Region "Options"
    ''' <summary>
    ''' Starts as a copy of the default Color value, so later changes to textColor leave
    ''' defaultTextColor unchanged and the default remains available to restore.
    ''' </summary>
    Friend Shared textColor As Color = defaultTextColor
    Friend Shared outlineColor As Color = defaultOutlineColor
    Friend Shared outlineMethod As Integer = 3
    Friend Shared dateFormat As String = StringLookup.Lookup(698428862)
    Friend Shared timeFormat As String = StringLookup.Lookup(698428456)
    Friend Shared useRecycleBin As Boolean = True
    Friend Shared gpsInfoFormat As Integer = 0
    Friend Shared stampFontSize As Integer = 100
    Friend Shared slideShowInterval As Integer = 10000
    ''' <summary>
    ''' These four lists start empty and are untyped, so their elements come back as Object and need
    ''' casting when read.
    ''' </summary>
    Friend Shared cameraNames As New ArrayList
    Friend Shared cameraPaths As New ArrayList
    Friend Shared cameraSubdirs As New ArrayList
    Friend Shared cameraDelete As New ArrayList

#End Region

#Region "Import"
    Friend Shared createSubfolder As Boolean = True
    Friend Shared engraveDownloading As Boolean = False
    Friend Shared engraveMastering As Boolean = False
    Friend Shared fileNameFormat As String = StringLookup.Lookup(698428543)
    ''' <summary>
    ''' downloadPath and outputPath use the same lookup key, so both start with the same value until
    ''' one of them is assigned.
    ''' </summary>
    Friend Shared downloadPath As String = StringLookup.Lookup(698422912)
    Friend Shared outputPath As String = StringLookup.Lookup(698422912)
    Friend Shared rotatePortraitPictures As Boolean = False
    Friend Shared previewDownload As Boolean = True
    Friend Shared openDownloadedFolder As Boolean = True
    Friend Shared mergeRibbons As Boolean = False
    Friend Shared updatePeriod As Integer = 1
    Friend Shared stampLocation As StampLocations = StampLocations.BottomRight
    Friend Shared qualitySize As Integer = 1
    Friend Shared printBorderless As Boolean = True
    Friend Shared printEngrave As Boolean = True
    ''' <summary>
    ''' Clone returns Object, which is why DirectCast is needed. The copy is shallow, but the
    ''' strings are immutable, so replacing an element of showInfo never changes defaultShowInfo.
    ''' </summary>
    Friend Shared showInfo(,) As String = DirectCast(defaultShowInfo.Clone, String(,))
    Friend Shared downloadToCurrentFolder As Boolean = False
    Friend Shared OptionsTab As Integer = 0

#End Region

#Region "Options"

    ''' <summary>
    ''' This delegate starts as Nothing, so code must check it before calling Invoke. Calling a
    ''' Nothing delegate throws a NullReferenceException.
    ''' </summary>
    Friend Shared activeCamera As Func(Of Integer) = Nothing
    ''' <summary>
    ''' These two flags are Shared, so every open instance of the form sees the same downloading and
    ''' mastering state.
    ''' </summary>
    Friend Shared isDownloading As Boolean = False
    Friend Shared isMastering As Boolean = False
    ''' <summary>
    ''' This is built during shared initialization. If the looked-up name is not a recognized
    ''' culture, the constructor throws, and the class fails to initialize on first use.
    ''' </summary>
    Friend Shared culture As CultureInfo = New CultureInfo(StringLookup.Lookup(698432877))

#End Region

End Class

End Namespace
