' Stand-in for the Office-style Ribbon control library (System.Windows.Forms.Ribbon*): a plain ribbon of
' tabs, panels and items drawn with standard controls; it keeps the items' state and raises their events.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing

Namespace System.Windows.Forms

    Public Enum RibbonOrbStyle
        Office_2007
        Office_2010
    End Enum

    Public Enum RibbonTheme
        Normal
        Blue
        Green
        Purple
    End Enum

    Public Enum RibbonArrowDirection
        Up
        Down
        Right
        Left
    End Enum

    Public Enum RibbonElementSizeMode
        None
        DropDown
        Overflow
        Compact
        Medium
        Large
    End Enum

    Public Enum RibbonButtonStyle
        Normal
        DropDown
        SplitDropDown
        DropDownListItem
    End Enum

    ''' <summary>
    ''' A window that holds a ribbon.
    ''' </summary>
    Public Class RibbonForm
        Inherits Form
    End Class

    ''' <summary>
    ''' A list of ribbon parts that tells its owner when it changes.
    ''' </summary>
    Public Class RibbonCollection(Of T)
        Inherits Collection(Of T)

        Friend Event Changed As EventHandler

        Public Sub RemoveRange(ByVal index As Integer, ByVal count As Integer)
            For i As Integer = 1 To count
                Items.RemoveAt(index)
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonItemCollection
        Inherits RibbonCollection(Of RibbonItem)
    End Class

    ''' <summary>
    ''' What every ribbon item has. An item shows itself as a standard control (its view), made when
    ''' the ribbon is laid out and kept in step with the item's properties.
    ''' </summary>
    Public MustInherit Class RibbonItem
        Inherits Component

        Private _text As String = String.Empty
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _checked As Boolean
        Private _image As Image
        Private _smallImage As Image
        Protected view As Control

        Public Event Click As EventHandler

        Public Property Name As String
        Public Property Tag As Object
        ''' <summary>
        ''' ToolTip and the two size modes are only stored in this stub: no tooltip is shown and the
        ''' view never changes size by them, unlike the library, which shows tooltips and lays each
        ''' item out by its size mode.
        ''' </summary>
        Public Property ToolTip As String
        Public Property AltKey As String
        Public Property MaxSizeMode As RibbonElementSizeMode
        Public Property MinSizeMode As RibbonElementSizeMode
        Public Property CheckOnClick As Boolean

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, String.Empty)
                UpdateView()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                UpdateView()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                UpdateView()
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                _checked = value
                UpdateView()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                UpdateView()
            End Set
        End Property

        Public Property SmallImage As Image
            Get
                Return _smallImage
            End Get
            Set(ByVal value As Image)
                _smallImage = value
                UpdateView()
            End Set
        End Property

        ''' <summary>
        ''' Does what a user's click does: toggles a CheckOnClick item, then raises Click.
        ''' </summary>
        Public Overridable Sub PerformClick()
            If Not Enabled Then Return
            If CheckOnClick Then Checked = Not Checked
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Function GetView() As Control
            If view Is Nothing OrElse view.IsDisposed Then
                view = CreateView()
                UpdateView()
            End If
            Return view
        End Function

        Protected MustOverride Function CreateView() As Control

        Protected Overridable Sub UpdateView()
            If view Is Nothing Then Return
            view.Text = Text
            view.Enabled = Enabled
            view.Visible = Visible
        End Sub

        ''' <summary>
        ''' The menu entry that shows this item in a drop-down or the orb menu.
        ''' </summary>
        Friend Overridable Function CreateMenuItem() As ToolStripItem
            Dim entry As New ToolStripMenuItem(Text, If(SmallImage, Image), Sub() PerformClick())
            entry.Enabled = Enabled
            entry.Checked = Checked
            entry.Visible = Visible
            Return entry
        End Function
    End Class

    Public Class RibbonButton
        Inherits RibbonItem

        Private ReadOnly _dropDownItems As New RibbonItemCollection()

        Public Property Style As RibbonButtonStyle
        Public Property DropDownArrowDirection As RibbonArrowDirection

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public ReadOnly Property DropDownItems As RibbonItemCollection
            Get
                Return _dropDownItems
            End Get
        End Property

        Protected Overrides Function CreateView() As Control
            Dim button As New Button With {.AutoSize = True, .TextImageRelation = TextImageRelation.ImageBeforeText,
                .ImageAlign = ContentAlignment.MiddleLeft, .FlatStyle = FlatStyle.Flat, .Margin = New Padding(0)}
            button.FlatAppearance.BorderSize = 0
            If Style = RibbonButtonStyle.Normal OrElse Style = RibbonButtonStyle.DropDownListItem Then
                AddHandler button.Click, Sub() PerformClick()
                Return button
            End If
            ' A drop-down button opens its items; a split button does its own action and opens its
            ' items from the arrow beside it.
            Dim arrow As New Button With {.Text = "▾", .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Margin = New Padding(0)}
            arrow.FlatAppearance.BorderSize = 0
            AddHandler arrow.Click, Sub() ShowDropDown(arrow)
            AddHandler button.Click, Sub() If Style = RibbonButtonStyle.SplitDropDown Then PerformClick() Else ShowDropDown(button)
            Dim pair As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = New Padding(0)}
            pair.Controls.Add(button)
            pair.Controls.Add(arrow)
            Return pair
        End Function

        Private Sub ShowDropDown(ByVal under As Control)
            Dim menu As New ContextMenuStrip()
            For Each item As RibbonItem In DropDownItems
                menu.Items.Add(item.CreateMenuItem())
            Next
            menu.Show(under, New Point(0, under.Height))
        End Sub

        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If view Is Nothing Then Return
            Dim button As Button = If(TryCast(view, Button), DirectCast(view.Controls(0), Button))
            button.Text = Text
            ' This stub shows the small image whenever one is set, and otherwise the large one,
            ' whatever the size mode; the library chooses between Image and SmallImage by the mode
            ' the item is drawn in.
            button.Image = If(SmallImage, Image)
            button.BackColor = If(Checked, SystemColors.GradientActiveCaption, Color.Transparent)
            button.FlatAppearance.BorderSize = If(Checked, 1, 0)
        End Sub
    End Class

    Public Class RibbonOrbMenuItem
        Inherits RibbonButton
    End Class

    Public Class RibbonOrbOptionButton
        Inherits RibbonButton
    End Class

    Public Class RibbonLabel
        Inherits RibbonItem

        Protected Overrides Function CreateView() As Control
            Return New Label With {.AutoSize = True, .Margin = New Padding(3, 5, 3, 0)}
        End Function
    End Class

    Public Class RibbonSeparator
        Inherits RibbonItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Protected Overrides Function CreateView() As Control
            Return New Label With {.AutoSize = True, .ForeColor = SystemColors.GrayText}
        End Function

        Friend Overrides Function CreateMenuItem() As ToolStripItem
            If Text.Length = 0 Then Return New ToolStripSeparator()
            Return New ToolStripLabel(Text) With {.Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)}
        End Function
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonItem

        Public Property CheckedGroup As String

        Protected Overrides Function CreateView() As Control
            Dim box As New CheckBox With {.AutoSize = True, .Margin = New Padding(3, 0, 3, 0)}
            AddHandler box.CheckedChanged, Sub()
                                               If box.Checked = Checked Then Return
                                               Checked = box.Checked
                                               PerformClick()
                                           End Sub
            Return box
        End Function

        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If view IsNot Nothing Then DirectCast(view, CheckBox).Checked = Checked
        End Sub
    End Class

    ''' <summary>
    ''' A box the user types in; TextBoxTextChanged follows every change of TextBoxText.
    ''' </summary>
    Public Class RibbonTextBox
        Inherits RibbonItem

        Private _textBoxText As String = String.Empty

        Public Event TextBoxTextChanged As EventHandler

        Public Property TextBoxText As String
            Get
                Return _textBoxText
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                If value = _textBoxText Then Return
                _textBoxText = value
                UpdateView()
                RaiseEvent TextBoxTextChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Function CreateView() As Control
            Dim box As New TextBox With {.Width = 120}
            AddHandler box.TextChanged, Sub() TextBoxText = box.Text
            Return New LabeledBox(box)
        End Function

        Protected Overrides Sub UpdateView()
            MyBase.UpdateView()
            If view Is Nothing Then Return
            Dim box As Control = DirectCast(view, LabeledBox).Box
            If box.Text <> TextBoxText Then box.Text = TextBoxText
        End Sub

        ''' <summary>
        ''' The item's text as a caption beside its box.
        ''' </summary>
        Protected Class LabeledBox
            Inherits FlowLayoutPanel

            Public ReadOnly Box As Control
            Private ReadOnly caption As New Label With {.AutoSize = True, .Margin = New Padding(0, 6, 0, 0)}

            Public Sub New(ByVal box As Control)
                Me.Box = box
                AutoSize = True
                WrapContents = False
                Margin = New Padding(1)
                Controls.Add(caption)
                Controls.Add(box)
            End Sub

            Public Overrides Property Text As String
                Get
                    Return caption.Text
                End Get
                Set(ByVal value As String)
                    caption.Text = value
                    caption.Visible = value.Length > 0
                End Set
            End Property
        End Class
    End Class

    ''' <summary>
    ''' A text box with a list of choices; picking one sets the text and raises DropDownItemClicked.
    ''' </summary>
    Public Class RibbonComboBox
        Inherits RibbonTextBox

        Private ReadOnly _dropDownItems As New RibbonItemCollection()

        Public Event DropDownItemClicked As EventHandler

        Public Property AllowTextEdit As Boolean = True
        ''' <summary>
        ''' Only stored in this stub, which draws a plain ComboBox; the library draws an icon bar
        ''' down the left of the drop-down list when this is set.
        ''' </summary>
        Public Property DrawIconsBar As Boolean = True

        Public Sub New()
            AddHandler _dropDownItems.Changed, Sub() UpdateView()
        End Sub

        Public ReadOnly Property DropDownItems As RibbonItemCollection
            Get
                Return _dropDownItems
            End Get
        End Property

        Protected Overrides Function CreateView() As Control
            Dim box As New ComboBox With {.Width = 120}
            AddHandler box.TextChanged, Sub() TextBoxText = box.Text
            AddHandler box.SelectedIndexChanged, Sub()
                                                     If box.SelectedIndex >= 0 Then TextBoxText = DropDownItems(box.SelectedIndex).Text
                                                 End Sub
            AddHandler box.SelectionChangeCommitted, Sub()
                                                         If box.SelectedIndex < 0 Then Return
                                                         TextBoxText = DropDownItems(box.SelectedIndex).Text
                                                         DropDownItems(box.SelectedIndex).PerformClick()
                                                         RaiseEvent DropDownItemClicked(Me, EventArgs.Empty)
                                                     End Sub
            Return New LabeledBox(box)
        End Function

        Protected Overrides Sub UpdateView()
            If view IsNot Nothing Then
                Dim box As ComboBox = DirectCast(DirectCast(view, LabeledBox).Box, ComboBox)
                Dim texts As String() = DropDownItems.Select(Function(item) item.Text).ToArray()
                If Not texts.SequenceEqual(box.Items.Cast(Of String)()) Then
                    box.Items.Clear()
                    box.Items.AddRange(texts)
                End If
                box.DropDownStyle = If(AllowTextEdit, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
                If Not AllowTextEdit Then box.SelectedIndex = Array.IndexOf(texts, TextBoxText)
            End If
            MyBase.UpdateView()
        End Sub
    End Class

    ''' <summary>
    ''' Items shown side by side as one block.
    ''' </summary>
    Public Class RibbonItemGroup
        Inherits RibbonItem

        Private ReadOnly _items As New RibbonItemCollection()
        Private itemsView As Control

        Public Sub New()
            AddHandler _items.Changed, Sub() ShowItems()
        End Sub

        Public ReadOnly Property Items As RibbonItemCollection
            Get
                Return _items
            End Get
        End Property

        Protected Overrides Function CreateView() As Control
            Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = New Padding(1)}
            itemsView = row
            ShowItems()
            Return row
        End Function

        Private Sub ShowItems()
            If itemsView Is Nothing Then Return
            itemsView.Controls.Clear()
            For Each item As RibbonItem In Items
                itemsView.Controls.Add(item.GetView())
            Next
        End Sub

        Protected Overrides Sub UpdateView()
            If view IsNot Nothing Then view.Visible = Visible
        End Sub
    End Class

    ''' <summary>
    ''' A captioned block of items on a tab.
    ''' </summary>
    Public Class RibbonPanel
        Inherits RibbonItemGroup

        ''' <summary>
        ''' Only stored in this stub: no launcher button appears in the panel's corner, as it does
        ''' in the library when this is set.
        ''' </summary>
        Public Property ButtonMoreVisible As Boolean

        Protected Overrides Function CreateView() As Control
            Dim box As New GroupBox With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New Padding(2)}
            Dim column As Control = MyBase.CreateView()
            DirectCast(column, FlowLayoutPanel).FlowDirection = FlowDirection.TopDown
            DirectCast(column, FlowLayoutPanel).WrapContents = True
            column.MaximumSize = New Size(0, 76)
            column.Location = New Point(3, 16)
            box.Controls.Add(column)
            Return box
        End Function

        Protected Overrides Sub UpdateView()
            If view IsNot Nothing Then view.Text = Text
        End Sub
    End Class

    Public Class RibbonTab
        Inherits Component

        Private ReadOnly _panels As New RibbonCollection(Of RibbonPanel)()

        Public Property Text As String
        Public Property Name As String

        Public ReadOnly Property Panels As RibbonCollection(Of RibbonPanel)
            Get
                Return _panels
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The quick access toolbar: its items are shown beside the orb; the items of its drop-down button are kept.
    ''' </summary>
    Public Class RibbonQuickAccessToolbar
        Private ReadOnly _items As New RibbonItemCollection()
        Private ReadOnly _dropDownButtonItems As New RibbonItemCollection()

        ''' <summary>
        ''' Only stored in this stub: no drop-down button is put on screen, so DropDownButtonItems
        ''' are never shown, while the library shows that button with these items beside the quick
        ''' access items.
        ''' </summary>
        Public Property DropDownButtonVisible As Boolean

        Public ReadOnly Property Items As RibbonItemCollection
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property DropDownButtonItems As RibbonItemCollection
            Get
                Return _dropDownButtonItems
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The orb's menu: the menu items, then the recent items, then the option buttons.
    ''' </summary>
    Public Class RibbonOrbDropDown
        Inherits ContextMenuStrip

        Private ReadOnly _menuItems As New RibbonItemCollection()
        Private ReadOnly _recentItems As New RibbonItemCollection()
        Private ReadOnly _optionItems As New RibbonItemCollection()

        ''' <summary>
        ''' Only stored in this stub: the menu keeps the plain ContextMenuStrip border, unlike the
        ''' library, which rounds the orb menu's corners by this value.
        ''' </summary>
        Public Property BorderRoundness As Integer

        Public ReadOnly Property MenuItems As RibbonItemCollection
            Get
                Return _menuItems
            End Get
        End Property

        Public ReadOnly Property RecentItems As RibbonItemCollection
            Get
                Return _recentItems
            End Get
        End Property

        Public ReadOnly Property OptionItems As RibbonItemCollection
            Get
                Return _optionItems
            End Get
        End Property

        Protected Overrides Sub OnOpening(ByVal e As CancelEventArgs)
            Items.Clear()
            For Each list As RibbonItemCollection In {MenuItems, RecentItems, OptionItems}
                If list.Count > 0 AndAlso Items.Count > 0 Then Items.Add(New ToolStripSeparator())
                For Each item As RibbonItem In list
                    Items.Add(item.CreateMenuItem())
                Next
            Next
            MyBase.OnOpening(e)
        End Sub
    End Class

    ''' <summary>
    ''' The ribbon: the orb button, then one page a tab with its panels side by side.
    ''' </summary>
    Public Class Ribbon
        Inherits Control

        Private ReadOnly _tabs As New RibbonCollection(Of RibbonTab)()
        Private ReadOnly _orbDropDown As New RibbonOrbDropDown()
        Private ReadOnly _quickAccessToolbar As New RibbonQuickAccessToolbar()
        Private ReadOnly orbButton As New Button With {.Dock = DockStyle.Left, .Width = 70, .FlatStyle = FlatStyle.Flat}
        Private ReadOnly toolbar As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly pages As New TabControl With {.Dock = DockStyle.Fill}

        ''' <summary>
        ''' Minimized, OrbImage, OrbStyle, ThemeColor, TabsMargin and RibbonTabFont are only stored
        ''' in this stub and change nothing on screen; the library collapses the ribbon, draws the
        ''' orb and tabs, and colours itself by them.
        ''' </summary>
        Public Property Minimized As Boolean
        Public Property OrbImage As Image
        Public Property OrbStyle As RibbonOrbStyle
        Public Property ThemeColor As RibbonTheme
        Public Property TabsMargin As Padding
        Public Property RibbonTabFont As Font

        Public Sub New()
            Dock = DockStyle.Top
            Height = 142
            Dim top As New Panel With {.Dock = DockStyle.Top, .Height = 24}
            top.Controls.Add(toolbar)
            top.Controls.Add(orbButton)
            Controls.Add(pages)
            Controls.Add(top)
            AddHandler orbButton.Click, Sub() OrbDropDown.Show(orbButton, New Point(0, orbButton.Height))
            AddHandler _tabs.Changed, Sub() ShowTabs()
        End Sub

        Public Property OrbText As String
            Get
                Return orbButton.Text
            End Get
            Set(ByVal value As String)
                orbButton.Text = value
            End Set
        End Property

        Public ReadOnly Property Tabs As RibbonCollection(Of RibbonTab)
            Get
                Return _tabs
            End Get
        End Property

        Public ReadOnly Property OrbDropDown As RibbonOrbDropDown
            Get
                Return _orbDropDown
            End Get
        End Property

        Public ReadOnly Property QuickAcessToolbar As RibbonQuickAccessToolbar
            Get
                Return _quickAccessToolbar
            End Get
        End Property

        Protected Overrides Sub OnCreateControl()
            ShowTabs()
            MyBase.OnCreateControl()
        End Sub

        Private Sub ShowTabs()
            If Not Created Then Return
            toolbar.Controls.Clear()
            For Each item As RibbonItem In QuickAcessToolbar.Items
                toolbar.Controls.Add(item.GetView())
            Next
            pages.TabPages.Clear()
            For Each tab As RibbonTab In Tabs
                Dim page As New TabPage(tab.Text)
                Dim row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
                For Each panel As RibbonPanel In tab.Panels
                    row.Controls.Add(panel.GetView())
                Next
                page.Controls.Add(row)
                pages.TabPages.Add(page)
            Next
        End Sub
    End Class

End Namespace
