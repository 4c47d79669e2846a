' Subclasses ListView so the control paints its large-icon items itself through Windows custom
' draw, and acts as both an OLE drop target and a drag source. WndProc intercepts reflected
' notifications. ProcessListCustomDraw asks for per-item notifications and paints each visible
' item through DrawItem, using pens and brushes that the appearance property setters build.
' ProcessBackground decides whether the background erase runs, based on the _backgroundDirty and
' _paintBackground flags and the position of the first item. Because the pens and brushes are
' created only in those setters, the properties need to be set before items are painted.
Option Strict On
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Security.Permissions

Namespace PhotoStamper.DradaBex
    Public Class PhotoListView
        Inherits ListView

        ''' <summary>
        ''' Holds the Windows message codes, notification codes, custom-draw stage and return flags,
        ''' and the structures read from a message's LParam.
        ''' </summary>
        Private Class Win32
            Public Enum Consts As Integer
                WM_NCPAINT = &H85
                WM_ERASEBKGND = 20
                WM_NOTIFY = &H4E

                OCM_BASE = &H2000
                ''' <summary>
                ''' OCM_NOTIFY is OCM_BASE plus WM_NOTIFY, &amp;H2000 + &amp;H4E = &amp;H204E, which
                ''' is the form in which WinForms reflects a parent's WM_NOTIFY back to the control
                ''' that sent it.
                ''' </summary>
                OCM_NOTIFY = &H204E
                '------------------------------
                NM_CUSTOMDRAW = -12
                NM_SETFOCUS = -7
                LVN_ITEMCHANGED = -101
                '------------------------------
                CDRF_DODEFAULT = 0
                CDRF_SKIPDEFAULT = 4
                CDRF_NOTIFYITEMDRAW = 32
                '------------------------------
                CDDS_PREPAINT = 1
                CDDS_ITEM = 65536
                ''' <summary>
                ''' CDDS_ITEMPREPAINT is CDDS_ITEM combined with CDDS_PREPAINT: 65536 + 1 = 65537.
                ''' </summary>
                CDDS_ITEMPREPAINT = 65537
            End Enum

            Public Const WM_VSCROLL As Integer = &H115

            Public Enum ScrollBarActions As Integer
                SB_LINEUP = 0
                SB_LINEDOWN = 1
                SB_PAGEUP = 2
                SB_PAGEDOWN = 3
                SB_THUMBPOSITION = 4
                SB_THUMBTRACK = 5
                SB_TOP = 6
                SB_BOTTOM = 7
                SB_ENDSCROLL = 8
            End Enum
            Public Structure RECT
                Public left As Integer, top As Integer, right As Integer, bottom As Integer
            End Structure

            Public Structure NMHDR
                Public hwndFrom As IntPtr
                Public idFrom As IntPtr
                Public code As Integer
            End Structure

            ''' <summary>
            ''' Sequential layout matches the native NMCUSTOMDRAW so GetLParam can copy it field by
            ''' field; the leading NMHDR lets the same pointer first be read as a bare header.
            ''' </summary>
            <StructLayout(LayoutKind.Sequential)> Public Structure NMCUSTOMDRAW
                Public hdr As NMHDR
                Public dwDrawStage As Integer
                Public hdc As IntPtr
                Public rc As RECT
                Public dwItemSpec As IntPtr
                Public uItemState As Integer
                Public lItemlParam As IntPtr
            End Structure
        End Class

        Private _SelectedFrameSize As Integer
        Private _FrameColor As Color
        Private _SelectedColor As Color
        Private _BackColor As System.Drawing.Color
        ''' <summary>
        ''' Index of the item whose label is being edited, or -1 after an edit ends; DrawItem leaves
        ''' that item's label unpainted.
        ''' </summary>
        Private _editingLabelIndex As Integer
        Private WithEvents DragDropHandler As PLVDragWrapper

        Private Shared _performingDrag As Boolean = False

        ''' <summary>
        ''' Stored as Integer but exposed as Short. The setter rebuilds the selected pen and the
        ''' dark gray backing pen at this width. Either order of setting this and SelectedColor ends
        ''' with a correct selected pen, since each setter reads the other's current value.
        ''' </summary>
        Public Shadows Property SelectedFrameSize() As Short
            Get
                Return CType(Me._SelectedFrameSize, Short)
            End Get
            Set(ByVal value As Short)
                Me._SelectedFrameSize = value
                Me._penSelected = New Pen(Me.SelectedColor, CType(value, Single))
                Me._penBack = New Pen(Color.DarkGray, CType(value, Single))
            End Set
        End Property

        ''' <summary>
        ''' The frame pen is one pixel wide and outlines the image of every item that is not
        ''' selected.
        ''' </summary>
        Public Shadows Property FrameColor() As System.Drawing.Color
            Get
                Return Me._FrameColor
            End Get
            Set(ByVal value As System.Drawing.Color)
                Me._FrameColor = value
                Me._penFrame = New Pen(value)
            End Set
        End Property

        ''' <summary>
        ''' Rebuilds both the selected frame pen and the brush that fills a selected item's label.
        ''' </summary>
        Public Shadows Property SelectedColor() As Color
            Get
                Return Me._SelectedColor
            End Get
            Set(ByVal value As Color)
                Me._SelectedColor = value
                Me._penSelected = New Pen(value, CType(SelectedFrameSize, Single))
                Me._brushSelected = New SolidBrush(value)
            End Set
        End Property

        ''' <summary>
        ''' Only feeds the brush behind unselected labels; the control's own BackColor is left
        ''' untouched.
        ''' </summary>
        Public Shadows Property BackColor_() As System.Drawing.Color
            Get
                Return Me._BackColor
            End Get
            Set(ByVal Value As System.Drawing.Color)
                Me._BackColor = Value
                Me._brushBack = New SolidBrush(Value)
            End Set
        End Property

        Public Property editingLabelIndex() As Integer
            Get
                Return Me._editingLabelIndex
            End Get
            Set(ByVal Value As Integer)
                Me._editingLabelIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Raised with the item list that the drag wrapper delivers on a drop.
        ''' </summary>
        Public Event FilesDropped(ByVal DragItemList As ArrayList)
        Public Event FilesDragged()

        ''' <summary>
        ''' Drop-target registration is tied to the window handle, so it is repeated each time a
        ''' handle is created. OleRequired initializes OLE on the thread and reports its apartment;
        ''' OLE drag-drop needs STA, hence the exception otherwise.
        ''' </summary>
        Private Sub PhotoListView_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
            If Me.AllowDrop = True Then
                If System.Windows.Forms.Application.OleRequired() = System.Threading.ApartmentState.STA Then
                    'Create a new drag-drop handler

                    Me.DragDropHandler = New PLVDragWrapper(Me)

                    'Revoke the dragdrop effect incase it is already registered (would happen if we alter the AllowDrop programatically)
                    Dim revokeResult As Integer = ShellDll.RevokeDragDrop(Me.Handle)

                    'Register our DragHandler  
                    Dim result As Integer = ShellDll.RegisterDragDrop(Me.Handle, Me.DragDropHandler)

                    ' ThrowExceptionForHR throws only for failure HRESULTs, so the generic
                    ' exception after it covers any nonzero result that maps to no exception.
                    If result <> 0 Or result = &H80040101 Then
                        'If it failed throw an exception        
                        Marshal.ThrowExceptionForHR(result)
                        Throw New Exception("Failed to Register DragDrop for " + Me.Name)
                    End If

                Else
                    Throw New System.Threading.ThreadStateException("ThreadMustBeSTA")
                End If
            End If
        End Sub

        ''' <summary>
        ''' Undoes the registration made in HandleCreated before the handle goes away; the result is
        ''' not acted on.
        ''' </summary>
        Private Sub PhotoListView_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
            If Me.AllowDrop Then
                Dim result As Integer
                'Try and Revoke the DragDrop that was previously registered in HandleCreated
                result = ShellDll.RevokeDragDrop(Me.Handle)
                If result <> 0 Then
                End If
            End If
        End Sub

        ''' <summary>
        ''' Marks the background dirty so the next erase clears the tiles of the removed items.
        ''' </summary>
        Public Sub ClearThumbnails()
            Me.Items.Clear()
            Me._backgroundDirty = True
        End Sub

        ''' <summary>
        ''' DrawItem uses this format to center label text and trim overflowing text with an
        ''' ellipsis.
        ''' </summary>
        Private Sub CreateGdiObjects()
            Me._format = New StringFormat()
            Me._format.Alignment = StringAlignment.Center
            Me._format.Trimming = StringTrimming.EllipsisCharacter
        End Sub

        ''' <summary>
        ''' A missing or whitespace-only label cancels the edit, so the old text stays. The
        ''' background is marked dirty so the area used by the edit box is erased.
        ''' </summary>
        Protected Overrides Sub OnAfterLabelEdit(ByVal e As System.Windows.Forms.LabelEditEventArgs)
            Me._backgroundDirty = True
            If e.Label Is Nothing OrElse e.Label.Trim().Length = 0 Then
                e.CancelEdit = True
            End If
            MyBase.OnAfterLabelEdit(e)
        End Sub

        ''' <summary>
        ''' Example: bounds left 100 and width 120 with 96x96 images give an imgRect left of 100 +
        ''' (120-96)\2 = 112 and a top of Bounds.Top+2. An 80x60 thumbnail is then centered at 112+8
        ''' and top+2+18. Errors are swallowed so one bad item does not stop the paint pass.
        ''' </summary>
        Public Sub DrawItem(ByVal g As Graphics, ByVal index As Integer)
            Dim item As ListViewItem = Me.Items(index)
            Dim extraY As Integer = Me.Font.Height
            Try
                ' draw img...
                Dim imgRect As New Rectangle(item.Bounds.Left + (item.Bounds.Width - Me.LargeImageList.ImageSize.Width) \ 2, item.Bounds.Top + 2, Me.LargeImageList.ImageSize.Width, Me.LargeImageList.ImageSize.Height)

                Dim thumbNail As Bitmap = Nothing
                Try
                    ' The image is fetched by item index, so the image list order must match the
                    ' item order.
                    thumbNail = CType(Me.LargeImageList.Images(index), Bitmap)
                    g.DrawImage(thumbNail, imgRect.Left + (Me.LargeImageList.ImageSize.Width - thumbNail.Width) \ 2, imgRect.Top + (Me.LargeImageList.ImageSize.Height - thumbNail.Height) \ 2, thumbNail.Width, thumbNail.Height)
                Catch ex As Exception
                Finally
                    ' Each read of the image list gives a new copy of the image.
                    If thumbNail IsNot Nothing Then thumbNail.Dispose()
                End Try

                ' An unselected item gets the wide dark gray ring first and the thin frame drawn
                ' over it, while a selected item gets only the wide selected pen.
                If Not item.Selected Then
                    g.DrawRectangle(Me._penBack, imgRect)
                End If
                g.DrawRectangle(CType(IIf(item.Selected, Me._penSelected, Me._penFrame), Pen), imgRect)

                ' While a label is being edited its text is not painted, so the edit box is not
                ' drawn over.
                If item.Index <> Me.editingLabelIndex Then
                    Dim labelRect As New RectangleF(CType(imgRect.Left, Single), CType(imgRect.Bottom + 4, Single), CType(imgRect.Width, Single), CType(extraY + 1, Single))
                    g.FillRectangle(CType(IIf(item.Selected, Me._brushSelected, Me._brushBack), SolidBrush), labelRect)
                    g.DrawString(item.Text, Me.Font, CType(IIf(item.Selected, Brushes.White, Brushes.Black), Brush), labelRect, Me._format)
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Uses the same geometry as the label rectangle in DrawItem, in whole pixels, so the two
        ''' must change together.
        ''' </summary>
        Public Function GetTextBounds(ByVal item As ListViewItem) As Rectangle
            Dim boxRect As Rectangle = item.Bounds

            Dim imgRect As New Rectangle(boxRect.Left + (item.Bounds.Width - Me.LargeImageList.ImageSize.Width) \ 2, item.Bounds.Top + 2, Me.LargeImageList.ImageSize.Width, Me.LargeImageList.ImageSize.Height)
            Dim labelRect As New Rectangle(imgRect.Left, imgRect.Bottom + 4, imgRect.Width, Me.Font.Height + 1)

            Return labelRect
        End Function

        Public Event ScrollBarMoved()

        ''' <summary>
        ''' Keys that move the view report a scroll just as a scrollbar message does.
        ''' </summary>
        Private Sub xListView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.PageUp, Keys.PageDown, Keys.Up, Keys.Down
                    RaiseEvent ScrollBarMoved()
            End Select
        End Sub

        <SecurityPermission(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Dim NMHDR As New Win32.NMHDR
            Select Case m.Msg
                Case Win32.Consts.WM_NCPAINT 'When the control is resized
                    Me._backgroundDirty = True
                Case Win32.Consts.WM_ERASEBKGND 'When the ListView is erasing its background
                    ' Returning without calling the base skips the native erase, which avoids
                    ' flicker when nothing needs repainting.
                    If Not Me.ProcessBackground() Then
                        Exit Sub
                    End If
                Case Win32.Consts.OCM_NOTIFY
                    NMHDR = CType(m.GetLParam(GetType(Win32.NMHDR)), Win32.NMHDR)
                    ' An item change alone does not need a background repaint.
                    If NMHDR.code = Win32.Consts.LVN_ITEMCHANGED Then
                        Me._paintBackground = False
                    End If

                    ' Only custom-draw notifications from this list's own window are handled, not
                    ' those from child windows such as the header.
                    If NMHDR.hwndFrom.Equals(Me.Handle) And NMHDR.code = Win32.Consts.NM_CUSTOMDRAW Then
                        Me._paintBackground = True
                        ' When the item was handled, m.Result already holds the reply and the base
                        ' handler is skipped.
                        If Me.ProcessListCustomDraw(m) Then
                            Exit Sub
                        End If
                    End If
                Case Win32.WM_VSCROLL
                    RaiseEvent ScrollBarMoved()
            End Select

            MyBase.WndProc(m)
        End Sub


        ''' <summary>
        ''' The prepaint stage replies CDRF_NOTIFYITEMDRAW so the control sends a notification per
        ''' item, and returns False so the base handler also runs. Each item prepaint replies
        ''' CDRF_SKIPDEFAULT, which suppresses native drawing. Other stages get the default reply.
        ''' </summary>
        Private Function ProcessListCustomDraw(ByRef m As System.Windows.Forms.Message) As Boolean
            Dim handled As Boolean = False
            Dim nmcd As Win32.NMCUSTOMDRAW = CType(m.GetLParam(GetType(Win32.NMCUSTOMDRAW)), Win32.NMCUSTOMDRAW)
            Select Case (nmcd.dwDrawStage)
                Case Win32.Consts.CDDS_PREPAINT
                    m.Result = New IntPtr(Win32.Consts.CDRF_NOTIFYITEMDRAW)

                Case Win32.Consts.CDDS_ITEMPREPAINT
                    m.Result = New IntPtr(Win32.Consts.CDRF_SKIPDEFAULT)
                    ' Items outside the view are reported handled without drawing, so nothing is
                    ' painted for them.
                    If Me.IsItemVisible(nmcd.dwItemSpec.ToInt32()) Then
                        ' The Graphics wraps the device context supplied in the notification and
                        ' is disposed once the item is drawn.
                        Dim g As Graphics = Graphics.FromHdc(nmcd.hdc)
                        Try
                            Me.DrawItem(g, nmcd.dwItemSpec.ToInt32())
                            handled = True
                        Finally
                            g.Dispose()
                        End Try
                    Else
                        handled = True
                    End If

                Case Else
                    m.Result = New IntPtr(Win32.Consts.CDRF_DODEFAULT)
            End Select

            Return handled
        End Function

        ''' <summary>
        ''' Returns whether the default erase should run. Example: with no flags set and item 0
        ''' moved from (0,0) to (0,-120) by scrolling, the new position is stored and True is
        ''' returned. If it has not moved, False is returned and the erase is skipped. The dirty
        ''' flag is cleared on every call.
        ''' </summary>
        Private Function ProcessBackground() As Boolean
            Dim runDefault As Boolean = True
            If Not Me._backgroundDirty AndAlso Not Me._paintBackground AndAlso Me.Items.Count > 0 Then
                'redraw if the visible item list changes
                If Not Me._topItemPos.Equals(Me.GetItemRect(0).Location) Then
                    Me._topItemPos = Me.GetItemRect(0).Location
                    Me._paintBackground = True
                End If
            End If

            If Not Me._paintBackground AndAlso Not Me._backgroundDirty Then
                runDefault = False
            End If

            Me._backgroundDirty = False

            Return runDefault
        End Function

        ''' <summary>
        ''' An index past the item count is not visible; otherwise the item counts as visible if its
        ''' top-left or bottom-right corner lies inside DisplayRectangle.
        ''' </summary>
        Private Function IsItemVisible(ByVal index As Integer) As Boolean
            If Me.Items.Count <= index Then
                Return False
            End If
            Dim r As Rectangle = Me.GetItemRect(index)
            If Me.DisplayRectangle.Contains(r.Left, r.Top) Or Me.DisplayRectangle.Contains(r.Right, r.Bottom) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Set by resize, clearing and label edits, and consumed by ProcessBackground.
        ''' </summary>
        Private _backgroundDirty As Boolean
        ''' <summary>
        ''' Set True by custom-draw notifications and False by item changes.
        ''' </summary>
        Private _paintBackground As Boolean
        ''' <summary>
        ''' Last seen location of item 0, used to detect scrolling.
        ''' </summary>
        Private _topItemPos As Point
        Private _penFrame As Pen
        Private _penSelected As Pen
        Private _penBack As Pen
        Private _brushSelected As SolidBrush
        Private _brushBack As SolidBrush
        Private _format As StringFormat

        Private Sub PhotoListView_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles Me.AfterLabelEdit
            Me.editingLabelIndex = -1
        End Sub

        ''' <summary>
        ''' Records the item being edited so DrawItem skips its label until AfterLabelEdit resets it
        ''' to -1.
        ''' </summary>
        Private Sub PhotoListView_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles Me.BeforeLabelEdit
            Me.editingLabelIndex = e.Item
        End Sub

        Private Sub DragDropHandler_ShDragDrop(ByVal DragItemList As System.Collections.ArrayList, ByVal grfKeyState As Integer, ByVal pdwEffect As Integer) Handles DragDropHandler.ShDragDrop
            RaiseEvent FilesDropped(DragItemList)
        End Sub

        ''' <summary>
        ''' Reads the selection from the shared PhotoStamper instance's ListView_ThumbNails, not
        ''' from this control. Each selected index is mapped to its picturesInfo entry and a
        ''' CShItem. The data object then carries three formats: the ArrayList itself, a shell ID
        ''' list stream when one was built, and FileDrop paths. With no selection the array is empty
        ''' and the loop does not run.
        ''' </summary>
        Protected Friend Function buildDragDataObject() As DataObject
            'create new coll to hold filenames and shellitems 
            Dim dragitemList As New ArrayList

            ' Build IDataObject. This is used to build dataformats
            Dim dataobj As New DataObject

            'get selected item's filenames
            Dim pStamp As PhotoStamper = PhotoStamper.objPhotoStamper

            Dim selectedFiles(pStamp.ListView_ThumbNails.SelectedItems.Count - 1) As String
            Dim i As Int16
            'PopulateCollection the ShellItem and FileNames Collections
            For i = 0 To CShort(selectedFiles.Length - 1)
                ' This relies on picturesInfo being in the same order as the thumbnail list items.
                Dim pic As PhotoStamper.SinglePictureInfo = CType(pStamp.picturesInfo.Item(pStamp.ListView_ThumbNails.SelectedItems(CInt(i)).Index), PhotoStamper.SinglePictureInfo)
                Dim item As CShItem = CShItem.GetCShItem(pic.fileName)
                dragitemList.Add(item)
                selectedFiles(i) = item.Path
            Next

            ' convert dragitemList to BS type ShellIDList formatted Byte()
            Dim idListaBy As System.IO.MemoryStream = CProcDataObject.MakeShellIDArray(dragitemList)
            ' ******** Set the CF_FILEDROP Data *******************
            ' as an array of strings (filepaths)
            ' ****************************************************
            With dataobj
                ' Set the ShellIDList to the Data Object
                .SetData(dragitemList)

                If Not IsNothing(idListaBy) Then
                    .SetData("Shell IDList Array", True, idListaBy)
                End If

                ' add the FILEDROP data to the IDataObject
                .SetData("FileDrop", True, selectedFiles)
            End With
            pStamp = Nothing

            Return dataobj
        End Function

        ''' <summary>
        ''' DoDragDrop blocks until the drag ends; FilesDragged is raised afterward whatever effect
        ''' was returned.
        ''' </summary>
        Private Sub PhotoListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs)
            Dim dropEffect As DragDropEffects = Me.DoDragDrop(buildDragDataObject(), DragDropEffects.Copy Or DragDropEffects.Move)

            RaiseEvent FilesDragged()
        End Sub
    End Class
End Namespace
