Imports System.Drawing.Printing

''' <summary>
''' Prints plain text on a printer chosen by name, line by line in a fixed-width font, so columns
''' of a text report (the counter summary) stay aligned.
''' </summary>
Public Class PrintFileDirectlyPrinter

    ''' <summary>Returns False when no printer of that name is installed.</summary>
    Public Shared Function SendStringToPrinter(ByVal PrinterName As String, ByVal Text As String) As Boolean
        Dim strLines() As String = Text.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
        Dim intLine As Integer = 0
        Using doc As New PrintDocument(), fnt As New Font("Courier New", 9.0!)
            doc.PrinterSettings.PrinterName = PrinterName
            If Not doc.PrinterSettings.IsValid Then Return False
            doc.DocumentName = "Counter Summary"
            AddHandler doc.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    Dim y As Single = e.MarginBounds.Top
                    Dim lineHeight As Single = fnt.GetHeight(e.Graphics)
                    Do While intLine < strLines.Length
                        ' A page that is full goes out and the rest continues on the next one.
                        If y + lineHeight > e.MarginBounds.Bottom Then
                            e.HasMorePages = True
                            Exit Sub
                        End If
                        e.Graphics.DrawString(strLines(intLine), fnt, Brushes.Black, e.MarginBounds.Left, y)
                        y += lineHeight
                        intLine += 1
                    Loop
                End Sub
            doc.Print()
        End Using
        Return True
    End Function
End Class
