''' <summary>
''' A small notice in the bottom right corner of the screen (mdlMain.NotifyIcon). It closes itself
''' after the delay it was given, or at once when clicked. Later notices stack above earlier ones.
''' </summary>
Public Class frmToastForm
    Dim mDelay As Long = 5000

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal DelayMlSeconds As Long, ByVal Message As String, ByVal Title As String)
        Me.New()
        mDelay = DelayMlSeconds
        lblTitle.Text = Title
        lblMessage.Text = Message
    End Sub

    ' Shown without taking focus from the window the user is typing in.
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub frmToastForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = My.Settings.MyBGColor
            lblTitle.BackColor = My.Settings.MyContrastColor
            lblTitle.ForeColor = My.Settings.MyContrastFontColor
            lblMessage.Font = New Font(My.Settings.FontName, My.Settings.FontSize)

            ' Each open notice takes its own slot above the last one.
            Dim Area As Rectangle = Screen.PrimaryScreen.WorkingArea
            Dim Slot As Integer = 0
            For Each f As Form In Application.OpenForms
                If TypeOf f Is frmToastForm AndAlso f IsNot Me Then Slot += 1
            Next
            Me.Left = Area.Right - Me.Width - 10
            Me.Top = Area.Bottom - (Me.Height + 10) * (Slot + 1)
            If Me.Top < Area.Top Then Me.Top = Area.Bottom - Me.Height - 10

            tmrClose.Interval = CInt(Math.Max(500, Math.Min(mDelay, Integer.MaxValue)))
            tmrClose.Start()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub tmrClose_Tick(sender As Object, e As EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        Me.Close()
    End Sub

    Private Sub Toast_Click(sender As Object, e As EventArgs) Handles Me.Click, lblTitle.Click, lblMessage.Click
        tmrClose.Stop()
        Me.Close()
    End Sub
End Class
