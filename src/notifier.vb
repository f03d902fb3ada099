''' <summary>
''' A small notification in the corner of the screen: title and text in the program's colours and
''' font, on top of other windows without taking the focus, closing itself after a few seconds or
''' when clicked.
''' </summary>
Public Class notifier
    ''' <summary>
    ''' Display time in milliseconds, used as the close timer's interval: 5000 means the
    ''' notification closes itself after 5 seconds.
    ''' </summary>
    Private Const ShowMilliseconds As Integer = 5000

    ''' <summary>
    ''' Show is modeless, so this returns at once. If building or showing the form throws, a modal
    ''' message box shows the same title and text on two lines instead.
    ''' </summary>
    Public Sub shownotification(ByVal Title As String, ByVal Text As String)
        Try
            Dim frm As New NotifierForm(Title, Text)
            frm.Show()
        Catch ex As Exception
            MsgBox(Title & vbCrLf & Text, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Class NotifierForm
        Inherits Form
        Private WithEvents tmrClose As New Timer

        Public Sub New(ByVal Title As String, ByVal Text As String)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.Manual
            Size = New Size(320, 90)
            BackColor = My.Settings.MyContrastColor
            Padding = New Padding(8)
            Dim fontName As String = If(String.IsNullOrEmpty(My.Settings.FontName), SystemFonts.MessageBoxFont.Name, My.Settings.FontName)
            Dim lblText As New Label With {.Text = Text, .Dock = DockStyle.Fill, .ForeColor = My.Settings.MyContrastFontColor,
                                           .Font = New Font(fontName, 9.0!)}
            Dim lblTitle As New Label With {.Text = Title, .Dock = DockStyle.Top, .Height = 22, .ForeColor = My.Settings.MyContrastFontColor,
                                            .Font = New Font(fontName, 10.0!, FontStyle.Bold)}
            ' Docked controls are laid out from the last added to the first. Adding lblTitle last
            ' lets it take the top 22 pixels before lblText fills the rest; in the other order the
            ' text label would cover the title.
            Controls.Add(lblText)
            Controls.Add(lblTitle)
            ' The labels cover most of the form, so their clicks must also reach CloseMe; the
            ' form's own Click only fires on the padding.
            AddHandler lblText.Click, AddressOf CloseMe
            AddHandler lblTitle.Click, AddressOf CloseMe
            Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
            ' Puts the form 10 pixels from the bottom-right corner of the primary screen's working
            ' area. For a 1920x1040 working area: x = 1920 - 320 - 10 = 1590, y = 1040 - 90 - 10 =
            ' 940.
            Location = New Point(wa.Right - Width - 10, wa.Bottom - Height - 10)
            tmrClose.Interval = ShowMilliseconds
            tmrClose.Start()
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Runs on the timer tick or on any click. Stopping the timer first keeps it from ticking
        ''' again while the form closes and is disposed.
        ''' </summary>
        Private Sub CloseMe(sender As Object, e As EventArgs) Handles tmrClose.Tick, MyBase.Click
            tmrClose.Stop()
            Close()
            Dispose()
        End Sub
    End Class
End Class
