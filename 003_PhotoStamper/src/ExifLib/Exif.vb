Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Namespace ExifLib

    ''' <summary>
    ''' Reads and writes the EXIF data of a photo through the bitmap's property items.
    ''' </summary>
    Public Class Exif

        ''' <summary>
        ''' The EXIF orientations (tag 0x0112) other than 1, which is a photo stored upright.
        ''' </summary>
        Public Enum Orientations
            flipHorizontal = 2
            rotate180 = 3
            flipVertical = 4
            rotate90_flipHorizontal = 5
            rotate90 = 6
            rotate90_flipVertical = 7
            rotate270 = 8
        End Enum

        ''' <summary>
        ''' The property items of a photo, kept to be put on the photo again after it was changed.
        ''' </summary>
        Public Class PropertyItems
            Private ReadOnly items As PropertyItem()

            ''' <summary>
            ''' The JPEG quality the photo is saved back with.
            ''' </summary>
            Public ReadOnly Quality As Long = 90

            Friend Sub New(ByVal items As PropertyItem())
                Me.items = items
            End Sub

            Public Sub SetPropertyItems(ByVal photo As Bitmap)
                Try
                    For Each item As PropertyItem In items
                        photo.SetPropertyItem(item)
                    Next
                Catch ex As NotSupportedException
                    ' A bitmap made in memory takes no property items under Mono's GDI+; they are
                    ' kept beside it for SaveJPEG.
                    keptItems.Remove(photo)
                    keptItems.Add(photo, items)
                End Try
            End Sub
        End Class

        Private Shared ReadOnly keptItems As New Runtime.CompilerServices.ConditionalWeakTable(Of Image, PropertyItem())

        ''' <summary>
        ''' The property items of a photo, or those kept beside a bitmap that takes none.
        ''' </summary>
        Friend Shared Function ItemsOf(ByVal photo As Image) As PropertyItem()
            Dim kept As PropertyItem() = Nothing
            If photo.PropertyIdList.Length = 0 AndAlso keptItems.TryGetValue(photo, kept) Then Return kept
            Return photo.PropertyItems
        End Function

        Private Const tagOrientation As Integer = &H112
        Private Const tagDescription As Integer = &H10E
        Private Const tagCopyright As Integer = &H8298
        Private Const tagTitle As Integer = &H9C9B
        Private Const tagWidth As Integer = &HA002
        Private Const tagHeight As Integer = &HA003

        Private ReadOnly photo As Bitmap

        ''' <summary>
        ''' A bitmap read from a stream carries no property items under Mono's GDI+, which reads them
        ''' only from a file it opens itself. The main window's loadImageInMemory keeps the items of the
        ''' photo it read, and the Exif made next on that thread on a bitmap of that size without items puts
        ''' them back.
        ''' </summary>
        <ThreadStatic()> Private Shared loadedItems As PropertyItem()
        <ThreadStatic()> Private Shared loadedSize As Size

        Friend Shared Sub RememberItems(ByVal fileName As String)
            loadedItems = Nothing
            Try
                Using photo As New Bitmap(fileName)
                    loadedItems = photo.PropertyItems
                    loadedSize = photo.Size
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Public Sub New(ByVal photo As Bitmap)
            Me.photo = photo
            If photo.PropertyIdList.Length = 0 AndAlso loadedItems IsNot Nothing AndAlso photo.Size = loadedSize Then
                For Each item As PropertyItem In loadedItems
                    photo.SetPropertyItem(item)
                Next
                loadedItems = Nothing
            End If
        End Sub

        Private Function Find(ByVal id As Integer) As PropertyItem
            If Array.IndexOf(photo.PropertyIdList, id) = -1 Then Return Nothing
            Return photo.GetPropertyItem(id)
        End Function

        Private Sub SetItem(ByVal id As Integer, ByVal type As Short, ByVal value As Byte())
            Dim item As PropertyItem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
            item.Id = id
            item.Type = type
            item.Value = value
            item.Len = value.Length
            photo.SetPropertyItem(item)
        End Sub

        ''' <summary>
        ''' A photo without the tag reads as stored upright (1).
        ''' </summary>
        Public ReadOnly Property Orientation As Orientations
            Get
                Dim item As PropertyItem = Find(tagOrientation)
                If item Is Nothing Then Return CType(1, Orientations)
                Return CType(BitConverter.ToInt16(item.Value, 0), Orientations)
            End Get
        End Property

        ''' <summary>
        ''' Marks the photo as upright, once its pixels have been turned so.
        ''' </summary>
        Public Sub ResetOrientation()
            If Find(tagOrientation) IsNot Nothing Then SetItem(tagOrientation, 3, BitConverter.GetBytes(CShort(1)))
        End Sub

        Private Function GetAscii(ByVal id As Integer) As String
            Dim item As PropertyItem = Find(id)
            If item Is Nothing Then Return String.Empty
            Return Encoding.ASCII.GetString(item.Value).TrimEnd(vbNullChar)
        End Function

        Private Sub SetAscii(ByVal id As Integer, ByVal value As String)
            SetItem(id, 2, Encoding.ASCII.GetBytes(value & vbNullChar))
        End Sub

        Public Property Title As String
            Get
                Dim item As PropertyItem = Find(tagTitle)
                If item Is Nothing Then Return String.Empty
                Return Encoding.Unicode.GetString(item.Value).TrimEnd(vbNullChar)
            End Get
            Set(ByVal value As String)
                SetItem(tagTitle, 1, Encoding.Unicode.GetBytes(value & vbNullChar))
            End Set
        End Property

        Public Property Description As String
            Get
                Return GetAscii(tagDescription)
            End Get
            Set(ByVal value As String)
                SetAscii(tagDescription, value)
            End Set
        End Property

        Public Property Copyright As String
            Get
                Return GetAscii(tagCopyright)
            End Get
            Set(ByVal value As String)
                SetAscii(tagCopyright, value)
            End Set
        End Property

        Public ReadOnly Property GpsLatitude As String
            Get
                Return GetGps(1, 2)
            End Get
        End Property

        Public ReadOnly Property GpsLongitude As String
            Get
                Return GetGps(3, 4)
            End Get
        End Property

        ''' <summary>
        ''' Degrees, minutes and seconds (three rationals) with their reference, as 48° 51' 29.60" N.
        ''' </summary>
        Private Function GetGps(ByVal refId As Integer, ByVal valueId As Integer) As String
            Dim item As PropertyItem = Find(valueId)
            If item Is Nothing OrElse item.Value.Length < 24 Then Return String.Empty
            Dim part As Func(Of Integer, Double) = Function(i) BitConverter.ToUInt32(item.Value, i * 8) / Math.Max(1UI, BitConverter.ToUInt32(item.Value, i * 8 + 4))
            Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0}° {1}' {2:0.00}"" {3}", part(0), part(1), part(2), GetAscii(refId))
        End Function

        Public Function GetPropertyItems() As PropertyItems
            Return New PropertyItems(photo.PropertyItems)
        End Function

        ''' <summary>
        ''' Records the photo's present size, and drops the thumbnail, which showed it as it was.
        ''' </summary>
        Public Sub SetSizeAndThumbnail()
            If Find(tagWidth) IsNot Nothing Then SetItem(tagWidth, 4, BitConverter.GetBytes(CUInt(photo.Width)))
            If Find(tagHeight) IsNot Nothing Then SetItem(tagHeight, 4, BitConverter.GetBytes(CUInt(photo.Height)))
            For Each id As Integer In photo.PropertyIdList.Where(Function(i) i >= &H5000 AndAlso i < &H6000)
                photo.RemovePropertyItem(id)
            Next
        End Sub

        ''' <summary>
        ''' The JPEG APP1 segment that holds property items: a little-endian TIFF structure with the
        ''' main IFD, the Exif IFD and the GPS IFD, as a camera writes them.
        ''' </summary>
        Friend Shared Function ToApp1Segment(ByVal items As PropertyItem()) As Byte()
            Dim usable As PropertyItem() = items.Where(Function(i) Not ((i.Id >= &H5000 AndAlso i.Id < &H6000) OrElse
                i.Id = &H8769 OrElse i.Id = &H8825 OrElse i.Id = &HA005 OrElse i.Id = &H201 OrElse i.Id = &H202)).OrderBy(Function(i) i.Id).ToArray()
            Dim gps As PropertyItem() = usable.Where(Function(i) i.Id < &H20).ToArray()
            Dim main As New List(Of PropertyItem)(usable.Where(Function(i) i.Id >= &H20 AndAlso (i.Id < &H8000 OrElse i.Id = tagCopyright OrElse (i.Id >= &H9C9B AndAlso i.Id <= &H9C9F))))
            Dim exifItems As PropertyItem() = usable.Except(gps).Except(main).ToArray()
            Dim pointer As Func(Of Integer, PropertyItem) = Function(id)
                                                               Dim item As PropertyItem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
                                                               item.Id = id : item.Type = 4 : item.Len = 4 : item.Value = New Byte(3) {}
                                                               Return item
                                                           End Function
            Dim exifPointer As PropertyItem = pointer(&H8769), gpsPointer As PropertyItem = pointer(&H8825)
            If exifItems.Length > 0 Then main.Add(exifPointer)
            If gps.Length > 0 Then main.Add(gpsPointer)
            main.Sort(Function(a, b) a.Id.CompareTo(b.Id))
            Dim subStart As Integer = 8 + IfdSize(main)
            Dim gpsStart As Integer = subStart + IfdSize(exifItems)
            exifPointer.Value = BitConverter.GetBytes(subStart)
            gpsPointer.Value = BitConverter.GetBytes(gpsStart)

            Using tiff As New MemoryStream(), writer As New BinaryWriter(tiff)
                writer.Write(Encoding.ASCII.GetBytes("Exif" & vbNullChar & vbNullChar))
                writer.Write(New Byte() {&H49, &H49, &H2A, 0, 8, 0, 0, 0})
                WriteIfd(writer, main, 8)
                If exifItems.Length > 0 Then WriteIfd(writer, exifItems, subStart)
                If gps.Length > 0 Then WriteIfd(writer, gps, gpsStart)
                Dim body As Byte() = tiff.ToArray()
                Dim length As Integer = body.Length + 2
                Return New Byte() {&HFF, &HE1, CByte(length >> 8), CByte(length And &HFF)}.Concat(body).ToArray()
            End Using
        End Function

        Private Shared Function IfdSize(ByVal items As IList(Of PropertyItem)) As Integer
            If items.Count = 0 Then Return 0
            Return 2 + 12 * items.Count + 4 + items.Where(Function(i) i.Value.Length > 4).Sum(Function(i) (i.Value.Length + 1) And Not 1)
        End Function

        ''' <summary>
        ''' Entries of twelve bytes, then the values longer than four bytes, at even offsets from the
        ''' TIFF header.
        ''' </summary>
        Private Shared Sub WriteIfd(ByVal writer As BinaryWriter, ByVal items As IList(Of PropertyItem), ByVal start As Integer)
            Dim typeSizes As Integer() = {1, 1, 1, 2, 4, 8, 1, 1, 2, 4, 8, 4, 8}
            Dim dataOffset As Integer = start + 2 + 12 * items.Count + 4
            writer.Write(CShort(items.Count))
            For Each item As PropertyItem In items
                writer.Write(CUShort(item.Id))
                writer.Write(item.Type)
                writer.Write(item.Value.Length \ typeSizes(Math.Min(CInt(item.Type), 12)))
                If item.Value.Length > 4 Then
                    writer.Write(dataOffset)
                    dataOffset += (item.Value.Length + 1) And Not 1
                Else
                    writer.Write(item.Value.Concat(New Byte(3) {}).Take(4).ToArray())
                End If
            Next
            writer.Write(0)
            For Each item As PropertyItem In items.Where(Function(i) i.Value.Length > 4)
                writer.Write(item.Value)
                If item.Value.Length Mod 2 = 1 Then writer.Write(CByte(0))
            Next
        End Sub

    End Class

End Namespace
