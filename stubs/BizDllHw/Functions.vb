' Stand-in for the vendor's BizDllHw library (hardware ids and registration codes). It reads this
' machine's disk, board and processor ids. It decodes and issues no licence: the expiry and date
' decoders give nothing, and ProcessRegistration6 answers with a refusal that differs on every
' call, so it never matches a stored lock or auth code and the program stays unregistered.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text

Namespace BizDllHw

    <ComVisible(True), ProgId("BizDllHw.Functions"), Guid("6E0D9B1A-4C3F-4B8E-9A52-7D1E2C5B8F34")>
    Public Class Functions

#Region "Machine ids"
        Public Function GetHDDSerial() As String
            Dim s = DiskValue("device/serial", "serial")
            If s = "" Then s = ByIdPart(True)
            If s = "" Then s = Left(MachineId(), 20).ToUpper()
            Return s
        End Function

        Public Function GetHDDModelNo() As String
            Dim s = DiskValue("device/model")
            If s = "" Then s = ByIdPart(False)
            Return s
        End Function

        Public Function GetHDDfirmware() As String
            Return DiskValue("device/firmware_rev", "device/rev")
        End Function

        Public Function MbSerialNumber() As String
            Dim s = FirstFile("/sys/class/dmi/id/board_serial", "/sys/class/dmi/id/product_uuid", "/sys/class/dmi/id/product_serial")
            If s = "" OrElse s.Trim("0"c, "-"c, " "c) = "" Then s = MachineId().ToUpper()
            Return s
        End Function

        Public Function GetHDDSerial6() As String
            Return GetHDDSerial()
        End Function

        Public Function GetHDDModelNo6() As String
            Return GetHDDModelNo()
        End Function

        Public Function GetHDDfirmware6() As String
            Return GetHDDfirmware()
        End Function

        Public Function MbSerialNumber6() As String
            Return MbSerialNumber()
        End Function

        ''' <summary>A processor id of 16 hex digits: 8 from the cpu's flags, 8 from its family, model and stepping signature.</summary>
        Public Function CpuId() As String
            Dim family = 0, model = 0, stepping = 0
            Dim flags As String = ""
            Try
                For Each line In File.ReadLines("/proc/cpuinfo")
                    Dim p = line.IndexOf(":"c)
                    If p < 0 Then Continue For
                    Dim k = line.Substring(0, p).Trim(), v = line.Substring(p + 1).Trim()
                    If k = "" Then Continue For
                    Select Case k
                        Case "cpu family" : family = CInt(Val(v))
                        Case "model" : model = CInt(Val(v))
                        Case "stepping" : stepping = CInt(Val(v))
                        Case "flags", "Features" : If flags = "" Then flags = v
                    End Select
                    If k = "processor" AndAlso v <> "0" Then Exit For
                Next
            Catch
                flags = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER") & Environment.ProcessorCount
            End Try
            Dim baseFamily = Math.Min(family, 15), extFamily = Math.Max(0, family - 15)
            Dim signature = stepping Or ((model And &HF) << 4) Or (baseFamily << 8) Or ((model >> 4) << 16) Or (extFamily << 20)
            Return Hash(flags).Substring(0, 8) & signature.ToString("X8")
        End Function
#End Region

#Region "Registration"
        ''' <summary>The machine's registration id for a CD key: 5 groups of 5 digits from the machine ids and the key.</summary>
        Public Function GetSystemID(ByVal Kind As Integer, ByVal CdKey As String) As String
            Dim h = Hash(GetHDDSerial() & "|" & MbSerialNumber() & "|" & CpuId() & "|" & UCase(Trim(CdKey)) & "|" & Kind)
            Dim digits As New StringBuilder
            For i = 0 To 24
                digits.Append(Convert.ToInt32(h.Substring(i * 2, 2), 16) Mod 10)
                If i Mod 5 = 4 AndAlso i < 24 Then digits.Append("-"c)
            Next
            Return digits.ToString()
        End Function

        ''' <summary>Issues no auth code: answers with a refusal that is new on every call, so it matches nothing stored.</summary>
        Public Function ProcessRegistration6(ByVal Product As String, ByVal RegCode As String, ByVal Kind As Integer, ByVal LockDate As String, ByVal CdKey As String, ByVal RegnDate As String) As String
            Dim n = Guid.NewGuid().ToString("N").ToUpper()
            Return "NOLIC-" & n.Substring(0, 5) & "-" & n.Substring(5, 5) & "-" & n.Substring(10, 5) & "-" & n.Substring(15, 5) & "-" & n.Substring(20, 5)
        End Function

        ''' <summary>Decodes no expiry: gives "", which the program reads as no licence date.</summary>
        Public Function DecryptExpiry(ByVal Code As String, ByVal CdKey As String) As String
            Return ""
        End Function

        ''' <summary>Decodes no registration date: gives "", which the program reads as no date.</summary>
        Public Function DateEncDec(ByVal CdKey As String, ByVal Code As String) As String
            Return ""
        End Function
#End Region

#Region "Reading"
        ''' <summary>The first non-empty of the given files under each disk in /sys/block (no loop, ram or optical devices).</summary>
        Private Shared Function DiskValue(ByVal ParamArray names As String()) As String
            Try
                If Not Directory.Exists("/sys/block") Then Return ""
                For Each disk In Directory.GetDirectories("/sys/block").OrderBy(Function(d) d)
                    Dim n = Path.GetFileName(disk)
                    If n.StartsWith("loop") Or n.StartsWith("ram") Or n.StartsWith("zram") Or n.StartsWith("sr") Or n.StartsWith("dm-") Or n.StartsWith("md") Then Continue For
                    Dim v = FirstFile(names.Select(Function(x) Path.Combine(disk, x)).ToArray())
                    If v <> "" Then Return v
                Next
            Catch
            End Try
            Return ""
        End Function

        ''' <summary>Model or serial from a /dev/disk/by-id name such as "ata-MODEL_NAME_SERIAL".</summary>
        Private Shared Function ByIdPart(ByVal serial As Boolean) As String
            Try
                If Not Directory.Exists("/dev/disk/by-id") Then Return ""
                For Each f In Directory.GetFileSystemEntries("/dev/disk/by-id").Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x)
                    If f.Contains("-part") OrElse Not (f.StartsWith("ata-") Or f.StartsWith("nvme-") Or f.StartsWith("scsi-") Or f.StartsWith("usb-")) Then Continue For
                    If f.StartsWith("nvme-eui") Then Continue For
                    Dim body = f.Substring(f.IndexOf("-"c) + 1)
                    Dim cut = body.LastIndexOf("_"c)
                    If cut < 0 Then Return If(serial, body, "")
                    Return If(serial, body.Substring(cut + 1), body.Substring(0, cut).Replace("_"c, " "c))
                Next
            Catch
            End Try
            Return ""
        End Function

        Private Shared Function FirstFile(ByVal ParamArray paths As String()) As String
            For Each p In paths
                Try
                    If File.Exists(p) Then
                        Dim v = File.ReadAllText(p).Replace(vbNullChar, "").Trim()
                        If v <> "" Then Return v
                    End If
                Catch ' some ids are readable by root only
                End Try
            Next
            Return ""
        End Function

        Private Shared Function MachineId() As String
            Dim id = FirstFile("/etc/machine-id", "/var/lib/dbus/machine-id")
            If id = "" Then id = Hash(Environment.MachineName & "|" & Environment.UserDomainName).Substring(0, 32).ToLower()
            Return id
        End Function

        Private Shared Function Hash(ByVal s As String) As String
            Using sha = SHA256.Create()
                Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(s))).Replace("-", "")
            End Using
        End Function
#End Region

    End Class

End Namespace
