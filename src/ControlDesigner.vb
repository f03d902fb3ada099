''' <summary>
''' Lets the user lay out a form's report items with the mouse while the report designer is in
''' design mode: drag an item to move it, drag its bottom-right corner (GripSize pixels) to resize
''' it, up to MaxWidth by MaxHeight. The selected item is framed in FrameColor on its container.
''' Items are the text boxes, labels and panels of the form; the controls in ExceptControls are not
''' items themselves, but the controls inside them are (as when the report is generated).
''' </summary>
Public Class ControlDesigner
    Private ReadOnly mExcept As List(Of Control)
    Private ReadOnly mFrameColor As Color
    Private ReadOnly mMaxWidth, mMaxHeight, mGripSize As Integer
    Private mSelected As Control
    Private mMoving, mSizing As Boolean
    Private mStart As Point
    Private mStartBounds As Rectangle

    Public Sub New(ByVal DesignForm As Form, ByVal ExceptControls As List(Of Control), ByVal FrameColor As Color,
                   ByVal MaxWidth As Integer, ByVal MaxHeight As Integer, ByVal GripSize As Integer)
        mExcept = If(ExceptControls, New List(Of Control))
        mFrameColor = FrameColor
        mMaxWidth = MaxWidth
        mMaxHeight = MaxHeight
        mGripSize = GripSize
        Attach(DesignForm)
    End Sub

    Private Sub Attach(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If IsItem(c) Then
                AddHandler c.MouseDown, AddressOf Item_MouseDown
                AddHandler c.MouseMove, AddressOf Item_MouseMove
                AddHandler c.MouseUp, AddressOf Item_MouseUp
            End If
            If TypeOf c Is Panel AndAlso Not TypeOf c Is TabPage Then AddHandler c.Paint, AddressOf Container_Paint
            If Not TypeOf c Is DataGridView Then Attach(c)
        Next
    End Sub

    Private Function IsItem(ByVal c As Control) As Boolean
        If mExcept.Contains(c) OrElse TypeOf c Is TabPage Then Return False
        Return TypeOf c Is TextBoxBase OrElse TypeOf c Is Label OrElse TypeOf c Is Panel
    End Function

    Private Function InGrip(ByVal c As Control, ByVal p As Point) As Boolean
        Return p.X >= c.Width - mGripSize AndAlso p.Y >= c.Height - mGripSize
    End Function

    Private Sub Item_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim c As Control = CType(sender, Control)
        Dim old As Control = mSelected
        mSelected = c
        mStart = Control.MousePosition
        mStartBounds = c.Bounds
        mSizing = InGrip(c, e.Location)
        mMoving = Not mSizing
        If old IsNot Nothing AndAlso old.Parent IsNot Nothing Then old.Parent.Invalidate()
        If c.Parent IsNot Nothing Then c.Parent.Invalidate()
    End Sub

    Private Sub Item_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim c As Control = CType(sender, Control)
        If Not (mMoving Or mSizing) OrElse c IsNot mSelected Then
            c.Cursor = If(InGrip(c, e.Location), Cursors.SizeNWSE, Cursors.SizeAll)
            Exit Sub
        End If
        Dim dx As Integer = Control.MousePosition.X - mStart.X
        Dim dy As Integer = Control.MousePosition.Y - mStart.Y
        If mMoving Then
            c.Location = New Point(Math.Max(0, mStartBounds.X + dx), Math.Max(0, mStartBounds.Y + dy))
        Else
            c.Size = New Size(Math.Max(mGripSize, Math.Min(mMaxWidth, mStartBounds.Width + dx)),
                              Math.Max(mGripSize, Math.Min(mMaxHeight, mStartBounds.Height + dy)))
        End If
        If c.Parent IsNot Nothing Then c.Parent.Invalidate()
    End Sub

    Private Sub Item_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        mMoving = False
        mSizing = False
    End Sub

    Private Sub Container_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If mSelected Is Nothing OrElse mSelected.Parent IsNot sender Then Exit Sub
        Dim r As Rectangle = mSelected.Bounds
        r.Inflate(2, 2)
        Using pen As New Pen(mFrameColor)
            e.Graphics.DrawRectangle(pen, r)
        End Using
        Using br As New SolidBrush(mFrameColor)
            e.Graphics.FillRectangle(br, r.Right - mGripSize \ 2, r.Bottom - mGripSize \ 2, mGripSize, mGripSize)
        End Using
    End Sub
End Class
