' Stand-in for TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl: a TabControl whose tab
' strip can be hidden (HideTabs). The pages then fill the whole control and are switched from code
' (SelectedIndex / SelectedTab).
Public Class TabControl
    Inherits System.Windows.Forms.TabControl

    Private Const TCM_ADJUSTRECT As Integer = &H1328
    Private mHideTabs As Boolean

    Public Property HideTabs As Boolean
        Get
            Return mHideTabs
        End Get
        Set(ByVal value As Boolean)
            If value = mHideTabs Then Return
            mHideTabs = value
            ' Makes the control lay its pages out again.
            If Me.IsHandleCreated Then Me.RecreateHandle()
            Me.OnResize(EventArgs.Empty)
            Me.Invalidate()
        End Set
    End Property

    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
        Get
            If mHideTabs AndAlso Not Me.DesignMode Then Return New Rectangle(0, 0, Me.Width, Me.Height)
            Return MyBase.DisplayRectangle
        End Get
    End Property

    ' The Windows tab control asks for the page area through TCM_ADJUSTRECT; with the tabs hidden
    ' the page area is the whole control.
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = TCM_ADJUSTRECT AndAlso mHideTabs AndAlso Not Me.DesignMode Then
            m.Result = New IntPtr(1)
            Return
        End If
        MyBase.WndProc(m)
    End Sub
End Class
