' Builds and shows a modal message box whose buttons are chosen by a bit-flag value and whose
' result is the value of the button the user pressed. The shared Show call constructs the form.
' The constructor sizes the label to the measured message, aligns the icon and text vertically,
' sizes the form, and lays out the chosen buttons centred in a fixed order. ShowDialog then blocks
' until a click handler or Escape stores result and closes the form. Show reads result after the
' dialog returns and then disposes the form; because result starts as Cancel, a close by any other
' route also returns Cancel.
Namespace PhotoStamper
''' <summary>
''' This class creates and shows message boxes with customizable buttons.
''' </summary>
Public Class MessageBoxPro

    '------------------------------------------------------------------------------------------
    'Public part
    'Notes:
    '1 - Pressing the Escape key closes the message box and returns Cancel.
    '2 - New icons can be easily added by just modifying the Icons enumeration
    '3 - New/modified buttons would require modifying the construcor only (OS-like interface)
    '------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Buttons to be used on the message box interface and return values.
    ''' </summary>
    Public Enum Buttons
        ''' <summary>
        ''' Each value is a distinct power of two so callers can combine them with Or, e.g. Yes Or
        ''' No = 18, and the constructor tests each bit with And.
        ''' </summary>
        OK = 1
        Yes = 2
        YesToAll = 4
        Cancel = 8
        No = 16
        NoToAll = 32
    End Enum
    ''' <summary>
    ''' Icons to be used on the message box 
    ''' </summary>
    Public Enum Icons
        ''' <summary>
        ''' These values are matched only by the constructor's Select Case; any other value leaves
        ''' the picture box image as the designer set it.
        ''' </summary>
        Application = 1
        Asterisk = 2
        Err = 3
        Exclamation = 4
        Hand = 5
        Information = 6
        Question = 7
        Warning = 8
        WinLogo = 9
        ReplaceFile = 10
    End Enum

    Public Const ConfirmReplace As String = "Confirm File Replace"

    ''' <summary>
    ''' selectedButton is a 1-based position among the shown buttons in display order, not a Buttons
    ''' value; e.g. with Yes Or No Or Cancel, 3 focuses Cancel.
    ''' </summary>
    Public Shared Function Show(ByVal message As String, ByVal title As String, ByVal icon As Icons, ByVal buttons As Buttons, Optional ByVal selectedButton As Byte = 1) As Buttons
        Dim mb As New MessageBoxPro(message, title, icon, buttons, selectedButton)
        mb.ShowDialog()
        Show = mb.result
        mb.Dispose()
    End Function

    '------------------------------------------------------------------------------------------
    'Private part
    '------------------------------------------------------------------------------------------
    Private result As Buttons = Buttons.Cancel

    Public Sub New(ByVal message As String, ByVal title As String, ByVal icon As Icons, ByVal buttons As Buttons, ByVal selectedButton As Byte)
        MyBase.New()
        InitializeComponent()

        'Set the form title
        Me.Text = title

        'Set the icon
        Select Case icon
            Case Icons.Application : PictureBox1.Image = System.Drawing.SystemIcons.Application.ToBitmap()
            Case Icons.Asterisk : PictureBox1.Image = System.Drawing.SystemIcons.Asterisk.ToBitmap()
            Case Icons.Err : PictureBox1.Image = System.Drawing.SystemIcons.Error.ToBitmap()
            Case Icons.Exclamation : PictureBox1.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap()
            Case Icons.Hand : PictureBox1.Image = System.Drawing.SystemIcons.Hand.ToBitmap()
            Case Icons.Information : PictureBox1.Image = System.Drawing.SystemIcons.Information.ToBitmap()
            Case Icons.Question : PictureBox1.Image = System.Drawing.SystemIcons.Question.ToBitmap()
            Case Icons.Warning : PictureBox1.Image = System.Drawing.SystemIcons.Warning.ToBitmap()
            Case Icons.WinLogo : PictureBox1.Image = System.Drawing.SystemIcons.WinLogo.ToBitmap()
            Case Icons.ReplaceFile : PictureBox1.Image = My.Resources.ReplaceFile
        End Select

        'Set the message
        Label1.Text = message
        Dim g As Graphics = System.Drawing.Graphics.FromHwnd(Label1.Handle)
        ' The layout box is two-thirds of the screen's working-area width and 500 high, so long
        ' messages wrap; e.g. a 1920-wide working area gives 1280.
        Dim ts As SizeF = g.MeasureString(Me.Label1.Text, Me.Label1.Font, New SizeF(Screen.GetWorkingArea(Me).Width * 2 / 3, 500))
        g.Dispose()
        Label1.Size = Size.Round(ts)
        Label1.Width += 1

        ' A positive offset means the icon is taller than the text, so the label moves down to
        ' centre on it; otherwise the icon moves down by the offset's magnitude. E.g. icon 32 and
        ' text 20 give 6, so label top = icon top + 6.
        Dim textVertOffset As Integer = (PictureBox1.Height - ts.Height) / 2
        If textVertOffset > 0 Then
            Label1.Top = PictureBox1.Top + textVertOffset
        Else
            PictureBox1.Top = Label1.Top - textVertOffset
        End If

        'Set the buttons
        Dim buttonsArray As New ArrayList
        ' Buttons are collected in the fixed order OK, Yes, YesToAll, No, NoToAll, Cancel, which
        ' sets both display order and the positions selectedButton counts.
        If (buttons And MessageBoxPro.Buttons.OK) > 0 Then buttonsArray.Add(OK_Button)
        If (buttons And MessageBoxPro.Buttons.Yes) > 0 Then buttonsArray.Add(Yes_Button)
        If (buttons And MessageBoxPro.Buttons.YesToAll) > 0 Then buttonsArray.Add(YesAll_Button)
        If (buttons And MessageBoxPro.Buttons.No) > 0 Then buttonsArray.Add(No_Button)
        If (buttons And MessageBoxPro.Buttons.NoToAll) > 0 Then buttonsArray.Add(NoAll_Button)
        If (buttons And MessageBoxPro.Buttons.Cancel) > 0 Then buttonsArray.Add(Cancel_Button)
        ' Each button counts as 66 wide with 6 between, so three buttons take 3*66 + 2*6 = 210.
        Dim buttonsWidth As Short = buttonsArray.Count * 66 + (buttonsArray.Count - 1) * 6
        ' Width is the larger of the text row and the button row with margins on both sides, plus
        ' the border (Width - ClientSize.Width). Height sits 15 below the taller of label and
        ' icon, plus Panel1 and the border.
        Size = New Size(Math.Max(Panel2.Width + Label1.Right + PictureBox1.Left, buttonsWidth + 2 * PictureBox1.Left) + Width - ClientSize.Width, Math.Max(Label1.Bottom, PictureBox1.Bottom) + 15 + Panel1.Height + Height - ClientSize.Height)

        ' Centres the button row in the client area; the 72 step below is one 66 width plus one 6
        ' gap.
        Dim buttonsLeft As Short = (ClientSize.Width - buttonsWidth) / 2
        For buttonIndex As Integer = 0 To buttonsArray.Count - 1
            Dim tmpButton As Button = buttonsArray(buttonIndex)
            tmpButton.Visible = True
            tmpButton.Left = buttonsLeft + buttonIndex * 72
            ' A selectedButton of 0 or larger than the button count focuses no button.
            If buttonIndex + 1 = selectedButton Then
                tmpButton.Select()
            End If
        Next

    End Sub

    ' Event handlers for all buttons
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Every handler stores its value before Close, so Show returns the pressed button.
        result = Buttons.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        result = Buttons.Cancel
        Me.Close()
    End Sub

    Private Sub Yes_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Yes_Button.Click
        result = Buttons.Yes
        Me.Close()
    End Sub

    Private Sub YesAll_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesAll_Button.Click
        result = Buttons.YesToAll
        Me.Close()
    End Sub

    Private Sub No_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles No_Button.Click
        result = Buttons.No
        Me.Close()
    End Sub

    Private Sub NoAll_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoAll_Button.Click
        result = Buttons.NoToAll
        Me.Close()
    End Sub

    ' Handles the keyboard Escape key press
    Private Sub MessageBoxPro_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape gives Cancel even when no Cancel button is shown.
        If e.KeyCode = Keys.Escape Then
            result = Buttons.Cancel
            Me.Close()
        End If
    End Sub

    Public Shared Function BuildFileOverwriteMessage(ByVal fileName As String) As String
        Return "The file '" & fileName & "' alreay exists. Overwrite?"
    End Function
End Class
End Namespace
