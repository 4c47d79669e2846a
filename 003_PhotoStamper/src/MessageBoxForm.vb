''' <summary>
''' Custom message box: the constructor sets an icon, sizes the label to its measured text, shows
''' only the buttons whose flags are set, sizes the form around label and button row, and selects
''' the button at the requested position. Every button click goes through Answer, which records the
''' kind pressed in m_DefaultButton and sets DialogResult, closing the dialog.
''' </summary>
Public NotInheritable Class MessageBoxForm

    ''' <summary>
    ''' The pictures the box shows beside its message.
    ''' </summary>
    Public Enum MessageBoxIconKind
        Application
        Asterisk
        [Error]
        Exclamation
        Hand
        Information
        Question
        Warning
        WinLogo
        Custom
    End Enum

    ''' <summary>
    ''' The answer given: None until a button is pressed, ckbNormal for OK or Yes.
    ''' </summary>
    Public Enum MessageBoxDefaultButton
        None
        ckbNormal
        ckbNo
        ckbAllYes
        ckbAllNo
        ckbCancel
    End Enum

    ''' <summary>
    ''' Stays None until Answer runs, so a box closed from the title bar keeps None.
    ''' </summary>
    Private m_DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.None

    Sub New(ByVal aMessage As String, ByVal aCaption As String, ByVal aIcon As MessageBoxIconKind, ByVal aButtons As PhotoStamper.MessageBoxPro.Buttons, ByVal aDefaultButton As Byte)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = aCaption
        Select Case aIcon
            Case MessageBoxIconKind.Application
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Application.ToBitmap()
            Case MessageBoxIconKind.Asterisk
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Asterisk.ToBitmap()
            Case MessageBoxIconKind.Error
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Error.ToBitmap()
            Case MessageBoxIconKind.Exclamation
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap()
            Case MessageBoxIconKind.Hand
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Hand.ToBitmap()
            Case MessageBoxIconKind.Information
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Information.ToBitmap()
            Case MessageBoxIconKind.Question
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Question.ToBitmap()
            Case MessageBoxIconKind.Warning
                Me.PictureBox1.Image = System.Drawing.SystemIcons.Warning.ToBitmap()
            Case MessageBoxIconKind.WinLogo
                Me.PictureBox1.Image = System.Drawing.SystemIcons.WinLogo.ToBitmap()
            Case MessageBoxIconKind.Custom
                Me.PictureBox1.Image = ImageResources.GetImage053()
        End Select
        Me.Label1.Text = aMessage

        Dim shtButtonsWidth, shtButtonsLeft As Short
        Dim colButtons As ArrayList
        Dim intOffset As Integer
        Dim objGraphics As System.Drawing.Graphics
        Dim sizMax, sizText As System.Drawing.SizeF
        Dim strMessage As String = Me.Label1.Text
        Dim objFont As System.Drawing.Font = Me.Label1.Font

        ' Text wraps at two-thirds of the working area the form is on, 1280 on a 1920-wide screen,
        ' with 500 as the height limit.
        sizMax = New System.Drawing.SizeF(CSng(Screen.GetWorkingArea(Me).Width * 2 / 3), 500)
        objGraphics = System.Drawing.Graphics.FromHwnd(Me.Label1.Handle)
        sizText = objGraphics.MeasureString(strMessage, objFont, sizMax)
        objGraphics.Dispose()
        Me.Label1.Size = System.Drawing.Size.Round(sizText)

        Dim objButton As Button
        Dim intIndex As Integer

        ' Size.Round can round down, 120.4 to 120, so one pixel is added to keep the text from
        ' wrapping where it was measured not to.
        Me.Label1.Width += 1
        ' Centres the shorter item against the other: a 32-high icon and 16-high text give 8 and
        ' the label moves down; 48-high text gives -8 and the icon moves down.
        intOffset = CInt((Me.PictureBox1.Height - sizText.Height) / 2)
        If intOffset > 0 Then
            Me.Label1.Top = Me.PictureBox1.Top + intOffset
        Else
            Me.PictureBox1.Top = Me.Label1.Top - intOffset
        End If

        colButtons = New ArrayList
        ' Buttons are collected in a fixed order, OK, Yes, Yes to all, No, No to all, Cancel,
        ' whatever order the flags were combined in.
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.OK) > 0 Then
            colButtons.Add(Me.OK_Button)
        End If
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.Yes) > 0 Then
            colButtons.Add(Me.Yes_Button)
        End If
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.YesToAll) > 0 Then
            colButtons.Add(Me.YesAll_Button)
        End If
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.No) > 0 Then
            colButtons.Add(Me.No_Button)
        End If
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.NoToAll) > 0 Then
            colButtons.Add(Me.NoAll_Button)
        End If
        If (aButtons And PhotoStamper.MessageBoxPro.Buttons.Cancel) > 0 Then
            colButtons.Add(Me.Cancel_Button)
        End If

        ' Buttons are 66 wide with 6 between, so three buttons give 210. With no bit set no button
        ' is shown, and only Escape or the title bar closes the box.
        shtButtonsWidth = CShort(66 * colButtons.Count + 6 * (colButtons.Count - 1))
        ' Client width is the larger of label right edge plus Panel2 width plus the picture's left
        ' margin, or the button row with that margin on both sides; height leaves 15 below label
        ' or picture, then Panel1; the border difference is added to both.
        Me.Size = New System.Drawing.Size(Math.Max(Me.Panel2.Width + Me.Label1.Right + Me.PictureBox1.Left, shtButtonsWidth + 2 * Me.PictureBox1.Left) + Me.Width - Me.ClientSize.Width, _
                                          Math.Max(Me.Label1.Bottom, Me.PictureBox1.Bottom) + 15 + Me.Panel1.Height + Me.Height - Me.ClientSize.Height)
        ' Centres the row, for example (300 - 210) / 2 = 45.
        shtButtonsLeft = CShort((Me.ClientSize.Width - shtButtonsWidth) / 2)

        For intIndex = 0 To colButtons.Count - 1
            objButton = CType(colButtons(intIndex), Button)
            objButton.Visible = True
            ' 72 is one 66-wide button plus the 6 gap, so three buttons start at 45, 117 and 189.
            objButton.Left = shtButtonsLeft + intIndex * 72
            ' aDefaultButton counts from 1 among the shown buttons, not by kind: with Yes, No and
            ' Cancel shown, 2 selects No; 0 selects none.
            If intIndex + 1 = aDefaultButton Then
                objButton.Select()
            End If
        Next

        AddHandler Me.KeyDown, AddressOf MessageBoxForm_KeyDown
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click, Yes_Button.Click, YesAll_Button.Click, No_Button.Click, NoAll_Button.Click, Cancel_Button.Click
        m_DefaultButton = If(sender Is YesAll_Button, MessageBoxDefaultButton.ckbAllYes, If(sender Is No_Button, MessageBoxDefaultButton.ckbNo,
            If(sender Is NoAll_Button, MessageBoxDefaultButton.ckbAllNo, If(sender Is Cancel_Button, MessageBoxDefaultButton.ckbCancel, MessageBoxDefaultButton.ckbNormal))))
        ' Yes and Yes to all both give Yes, No and No to all both give No, so the to-all answers
        ' differ only in m_DefaultButton; OK and Yes both record ckbNormal.
        DialogResult = If(m_DefaultButton = MessageBoxDefaultButton.ckbCancel, DialogResult.Cancel,
            If(m_DefaultButton = MessageBoxDefaultButton.ckbNo OrElse m_DefaultButton = MessageBoxDefaultButton.ckbAllNo, DialogResult.No,
            If(sender Is OK_Button, DialogResult.OK, DialogResult.Yes)))
    End Sub

    ''' <summary>
    ''' Escape answers Cancel.
    ''' </summary>
    Private Sub MessageBoxForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' PerformClick sends Escape down the same Answer path as a Cancel click.
        If e.KeyCode = Keys.Escape Then Cancel_Button.PerformClick()
    End Sub

End Class
