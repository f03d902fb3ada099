''' <summary>
''' Drives a serial customer display. The constructor only stores the port settings and a display
''' mode. Each DisplayData call opens a new SerialPort with those settings, sends a clear character,
''' a mode escape sequence and, if given, the text, then closes the port. Nothing stays open between
''' calls. Failures appear in a message box instead of being thrown to the caller.
''' </summary>
Public Class LED8CustomerDisplay
    Public spPortName As String
    Private spBaudRate As Integer
    Private spStopBits As IO.Ports.StopBits
    Private spDataBits As Integer
    Private dispiayType As CustomerDispiayType

    Public Enum CustomerDispiayType
        Clear = 0
        Price
        Total
        Recive
        Change
    End Enum

    Public Sub New(ByVal _spPortName As String, ByVal _spBaudRate As Integer, _spStopBits As IO.Ports.StopBits, _spDataBits As Integer, ShowType As CustomerDispiayType)
        Try
            spBaudRate = _spBaudRate
            spDataBits = _spDataBits
            spPortName = _spPortName
            spStopBits = _spStopBits
            dispiayType = ShowType
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Public Sub DisplayData(ByVal data As String)
        Try
            Dim serialPort As New IO.Ports.SerialPort
            serialPort.PortName = spPortName
            serialPort.BaudRate = spBaudRate
            serialPort.StopBits = spStopBits
            serialPort.DataBits = spDataBits
            serialPort.Open()
            Dim displayVal As Integer = 0

            ' The mode maps to the same number as its enum value and is sent as a digit; for
            ' Total, displayVal is 2, so the line written is escape, Chr(115), "2" and the port's
            ' newline.
            Select Case dispiayType
                Case CustomerDispiayType.Clear
                    displayVal = 0
                Case CustomerDispiayType.Price
                    displayVal = 1
                Case CustomerDispiayType.Total
                    displayVal = 2
                Case CustomerDispiayType.Recive
                    displayVal = 3
                Case CustomerDispiayType.Change
                    displayVal = 4
            End Select
            serialPort.WriteLine(Chr(12).ToString)
            Dim textColor As String = Chr(27).ToString & Chr(115).ToString & displayVal.ToString
            serialPort.WriteLine(textColor)
            ' When data is empty or Nothing, the text command is skipped and only the clear and
            ' mode sequences are sent.
            If Not String.IsNullOrEmpty(data) Then
                serialPort.Write(Chr(27).ToString & Chr(81).ToString & Chr(65).ToString & data & Chr(13).ToString)
            End If
            serialPort.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
