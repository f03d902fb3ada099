' Sizes and places child forms inside the main MDI parent window, and derives lighter shades of a
' colour for styling. DockChildForm reads the parent's current size each time it is called, so
' calling it again after the parent is resized fits the child to the new size. The two colour
' helpers share the same per-channel shift rule and differ only in step size. Both return Object,
' so callers must cast the result back to Color.
Imports DCSCustomControls
Imports System.Reflection
Imports System.Data.SqlClient
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Upload
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Net.Http.Headers
Imports File = Google.Apis.Drive.v3.Data.File
Imports System.Drawing.Text
Imports System.Media
Imports System.Drawing.Drawing2D
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Module mdlMain
    ''' <summary>
    ''' Applies a layout keyword to the form. Any exception, including one from a Nothing Position,
    ''' is swallowed and leaves the form partly changed.
    ''' </summary>
    Sub DockChildForm(ByRef Form2Dock As Form, Position As String)
        Try
            'Automatic Size and location
            Form2Dock.StartPosition = FormStartPosition.Manual

            ' The match ignores case. An unknown keyword falls through to Case Else, which only
            ' re-centres the form.
            Select Case Position.ToLower()
                Case "left"
                    Form2Dock.Dock = DockStyle.Left
                Case "top"
                    Form2Dock.Dock = DockStyle.Top
                Case "right"
                    Form2Dock.Dock = DockStyle.Right
                Case "bottom"
                    Form2Dock.Dock = DockStyle.Bottom
                Case "full"
                    ' Fixed margins are subtracted from the parent size. The same size is set as
                    ' MaximumSize, so the user cannot enlarge the form beyond it.
                    Form2Dock.Width = frmMDIParent.Width - 37
                    Form2Dock.Height = frmMDIParent.Height - 110
                    Form2Dock.MaximumSize = New Size(frmMDIParent.Width - 37, frmMDIParent.Height - 110)
                Case "small"
                    Form2Dock.Width = frmMDIParent.Width - 420
                    Form2Dock.Height = frmMDIParent.Height - 220
                    Form2Dock.MaximumSize = New Size(frmMDIParent.Width - 420, frmMDIParent.Height - 220)
                    Dim loc As Point
                    ' "/" yields a Double that is rounded to Integer when stored. For example, a
                    ' client width of 1000 and a form width of 701 give 149.5, which rounds to
                    ' 150.
                    loc.X = (frmMDIParent.ClientSize.Width - Form2Dock.Width) / 2
                    loc.Y = (frmMDIParent.ClientSize.Height - Form2Dock.Height - 10) / 2

                    Form2Dock.Location = loc

                Case "vertical"
                    ' Only parents wider than 1300 get a half-width form. For example, a parent
                    ' 1400 wide gives a form 700 wide.
                    If frmMDIParent.Width > 1300 Then
                        Form2Dock.Width = frmMDIParent.Width / 2
                        Form2Dock.Height = frmMDIParent.Height - 150
                        Form2Dock.MaximumSize = New Size(frmMDIParent.Width / 2, frmMDIParent.Height - 150)
                        Dim loc As Point
                        loc.X = (frmMDIParent.ClientSize.Width - Form2Dock.Width) / 2
                        loc.Y = (frmMDIParent.ClientSize.Height - Form2Dock.Height - 10) / 2
                        Form2Dock.Location = loc
                    Else
                        Form2Dock.Width = 690
                        Form2Dock.Height = frmMDIParent.Height - 150
                        Form2Dock.MaximumSize = New Size(690, frmMDIParent.Height - 150)
                        Dim loc As Point
                        ' Width is 690 here, so X always comes out as 0 and the form sits at the
                        ' left edge.
                        loc.X = (690 - Form2Dock.Width) / 2
                        loc.Y = (frmMDIParent.ClientSize.Height - Form2Dock.Height - 10) / 2
                        Form2Dock.Location = loc
                    End If

                Case Else

                    ' The form keeps its existing size and is only centred, with a 10-pixel
                    ' allowance taken off the height.
                    Dim loc As Point = Nothing
                    loc.X = (frmMDIParent.ClientSize.Width - Form2Dock.Width) / 2
                    loc.Y = (frmMDIParent.ClientSize.Height - Form2Dock.Height - 10) / 2

                    Form2Dock.Location = loc
            End Select
        Catch ex As Exception

        End Try

    End Sub
    Function getLightColor(ByVal rgb As System.Drawing.Color) As Object
        Try
            Dim baseColor As Color = rgb
            Dim alpha As Integer = baseColor.A
            Dim red As Integer = baseColor.R
            ' Each channel is raised by 30 unless that would reach 255, in which case it is
            ' lowered instead. For example, 224 becomes 254, while 225 becomes 195.
            If red + 30 < 255 Then
                red = red + 30
            Else
                red = red - 30
            End If
            Dim green As Integer = baseColor.G
            If green + 30 < 255 Then
                green = green + 30
            Else
                green = green - 30
            End If
            Dim blue As Integer = baseColor.B
            If blue + 30 < 255 Then
                blue = blue + 30
            Else
                blue = blue - 30
            End If
            ' The three-argument FromArgb always returns an opaque colour, whatever the input's
            ' alpha.
            Return Color.FromArgb(red, green, blue)
        Catch ex As Exception
            Return rgb
        End Try
    End Function

    Function getdarkColor(ByVal rgb As System.Drawing.Color) As Object
        Try

            Dim baseColor As Color = rgb
            Dim alpha As Integer = baseColor.A
            Dim red As Integer = baseColor.R
            ' The step here is 15. For example, 239 becomes 254, and 240 becomes 225.
            If red + 15 < 255 Then
                red = red + 15
            Else
                red = red - 15
            End If
            Dim green As Integer = baseColor.G
            If green + 15 < 255 Then
                green = green + 15
            Else
                green = green - 15
            End If
            Dim blue As Integer = baseColor.B
            If blue + 15 < 255 Then
                blue = blue + 15
            Else
                blue = blue - 15
            End If
            Return Color.FromArgb(red, green, blue)
        Catch ex As Exception
            Return rgb
        End Try

    End Function

End Module
