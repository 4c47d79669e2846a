' Stand-in for Manina.Windows.Forms.ImageListView: a thumbnail list of image files, built on the standard
' ListView, with the members and events the program uses.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace Manina.Windows.Forms

    Public Enum UseEmbeddedThumbnails
        Auto
        Always
        Never
    End Enum

    ''' <summary>
    ''' One image file of the list.
    ''' </summary>
    Public Class ImageListViewItem

        Friend ReadOnly Entry As ListViewItem
        Friend Owner As ImageListView

        Public ReadOnly Property FileName As String

        Public Sub New(ByVal fileName As String)
            Me.FileName = fileName
            Entry = New ListViewItem(Path.GetFileName(fileName)) With {.Name = Path.GetFileName(fileName), .ImageKey = fileName, .Tag = Me}
        End Sub

        ''' <summary>
        ''' The file the item shows, as the program reads it.
        ''' </summary>
        Public ReadOnly Property imageData As String
            Get
                Return FileName
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.BaseItems.IndexOf(Entry))
            End Get
        End Property

        Public Property Selected As Boolean
            Get
                Return Entry.Selected
            End Get
            Set(ByVal value As Boolean)
                Entry.Selected = value
            End Set
        End Property

        ''' <summary>
        ''' True when the file carries EXIF data.
        ''' </summary>
        Public ReadOnly Property HasExif As Boolean
            Get
                Try
                    Using photo As New Bitmap(FileName)
                        Return photo.PropertyIdList.Length > 0
                    End Using
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Reads the file again and shows its new thumbnail.
        ''' </summary>
        Public Sub Update()
            If Owner IsNot Nothing Then Owner.MakeThumbnail(Me)
        End Sub

        Public Sub Refresh()
            Update()
        End Sub
    End Class

    Public Class ImageListViewItemCollection
        Implements IEnumerable

        Private ReadOnly owner As ImageListView
        Private ReadOnly selectedOnly As Boolean

        Friend Sub New(ByVal owner As ImageListView, ByVal selectedOnly As Boolean)
            Me.owner = owner
            Me.selectedOnly = selectedOnly
        End Sub

        Private ReadOnly Property Entries As IList
            Get
                Return If(selectedOnly, CType(owner.BaseSelectedItems, IList), owner.BaseItems)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Entries.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ImageListViewItem
            Get
                Return DirectCast(DirectCast(Entries(index), ListViewItem).Tag, ImageListViewItem)
            End Get
        End Property

        ''' <summary>
        ''' The item of a file, found by the file's name without its folder.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal name As String) As ImageListViewItem
            Get
                Return DirectCast(owner.BaseItems(name).Tag, ImageListViewItem)
            End Get
        End Property

        Public Sub Add(ByVal fileName As String)
            Dim item As New ImageListViewItem(fileName) With {.Owner = owner}
            owner.MakeThumbnail(item)
            owner.BaseItems.Add(item.Entry)
        End Sub

        Public Sub RemoveAt(ByVal index As Integer)
            Entries.RemoveAt(index)
        End Sub

        Public Sub Clear()
            Entries.Clear()
            If Not selectedOnly Then owner.LargeImageList.Images.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(0, Count).Select(Function(i) Item(i)).ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Shows a thumbnail a file, ThumbnailSize large (at most 256 pixels, the largest an image list holds).
    ''' </summary>
    Public Class ImageListView
        Inherits ListView

        Private _thumbnailSize As New Size(96, 96)
        Private ReadOnly _items As ImageListViewItemCollection
        Private ReadOnly _selectedItems As ImageListViewItemCollection

        Public Event SelectionChanged As EventHandler

        Public Property AllowDrag As Boolean
        Public Property AllowCheckBoxClick As Boolean
        Public Property ColumnHeaderFont As Font
        Public Property GroupHeaderFont As Font
        ''' <summary>
        ''' PersistentCacheFile and PersistentCacheSize are only stored here and no thumbnail is
        ''' ever written to or read from disk, unlike ImageListView, which keeps a cache of
        ''' thumbnails in that file up to that size.
        ''' </summary>
        Public Property PersistentCacheFile As String
        Public Property PersistentCacheSize As Long
        ''' <summary>
        ''' This setting is never read: MakeThumbnail always decodes the whole file. ImageListView
        ''' instead takes the thumbnail embedded in the file's EXIF data under Auto or Always.
        ''' </summary>
        Public Property UseEmbeddedThumbnails As UseEmbeddedThumbnails = UseEmbeddedThumbnails.Auto

        Public Sub New()
            View = Global.System.Windows.Forms.View.LargeIcon
            HideSelection = False
            LargeImageList = New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = _thumbnailSize}
            _items = New ImageListViewItemCollection(Me, False)
            _selectedItems = New ImageListViewItemCollection(Me, True)
        End Sub

        Public Shadows ReadOnly Property Items As ImageListViewItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Shadows ReadOnly Property SelectedItems As ImageListViewItemCollection
            Get
                Return _selectedItems
            End Get
        End Property

        Friend ReadOnly Property BaseItems As ListViewItemCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Friend ReadOnly Property BaseSelectedItems As SelectedListViewItemCollection
            Get
                Return MyBase.SelectedItems
            End Get
        End Property

        Public Property ThumbnailSize As Size
            Get
                Return _thumbnailSize
            End Get
            Set(ByVal value As Size)
                _thumbnailSize = value
                LargeImageList.Images.Clear()
                LargeImageList.ImageSize = New Size(Math.Min(value.Width, 256), Math.Min(value.Height, 256))
                For Each item As ImageListViewItem In Items
                    MakeThumbnail(item)
                Next
                Invalidate()
            End Set
        End Property

        Public Sub ClearSelection()
            MyBase.SelectedItems.Clear()
        End Sub

        ''' <summary>
        ''' The photo scaled into the thumbnail square, keeping its proportions; a file that is no
        ''' image shows an empty square.
        ''' </summary>
        Friend Sub MakeThumbnail(ByVal item As ImageListViewItem)
            Dim size As Size = LargeImageList.ImageSize
            Dim thumbnail As New Bitmap(size.Width, size.Height)
            Try
                Using stream As New MemoryStream(File.ReadAllBytes(item.FileName)), photo As Image = Image.FromStream(stream)
                    Dim scale As Double = Math.Min(size.Width / photo.Width, size.Height / photo.Height)
                    Dim width As Integer = Math.Max(1, CInt(photo.Width * scale)), height As Integer = Math.Max(1, CInt(photo.Height * scale))
                    Using g As Graphics = Graphics.FromImage(thumbnail)
                        g.DrawImage(photo, (size.Width - width) \ 2, (size.Height - height) \ 2, width, height)
                    End Using
                End Using
            Catch ex As Exception
            End Try
            If LargeImageList.Images.ContainsKey(item.FileName) Then LargeImageList.Images.RemoveByKey(item.FileName)
            LargeImageList.Images.Add(item.FileName, thumbnail)
            item.Entry.ImageKey = item.FileName
            Invalidate()
        End Sub

        ''' <summary>
        ''' Ctrl with an arrow key goes to the window's shortcuts and leaves the selection as it is.
        ''' </summary>
        Public Overrides Function PreProcessMessage(ByRef msg As Message) As Boolean
            Dim key As Keys = CType(msg.WParam.ToInt32(), Keys)
            If msg.Msg = &H100 AndAlso ModifierKeys = Keys.Control AndAlso {Keys.Left, Keys.Right, Keys.Up, Keys.Down}.Contains(key) Then
                Return ProcessCmdKey(msg, key Or Keys.Control)
            End If
            Return MyBase.PreProcessMessage(msg)
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectionChanged(Me, e)
        End Sub

    End Class

End Namespace
