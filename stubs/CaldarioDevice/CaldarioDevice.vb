' Stand-in for the Caldario measuring device, attached through its CP210x USB serial chip. It
' makes a pseudo-terminal pair with socat, links one end at the port name (/dev/ttyUSB0 unless
' another is given) and answers "D" on it with the 62-line reply that
' CaldarioCommunication.SetCaldarioData reads, built from a rack file; it answers nothing else.
' While it runs it is attached as the CP210x driver would attach it: its VID, PID and serial
' number are in a file where the CP210x library stand-in finds them (CALDARIO_CP210X_DIR, default
' /tmp/caldario-cp210x), and the PortName value under its USB key is in Mono's registry. It takes
' both away when it stops (Ctrl+C or SIGTERM).
'
' The rack file holds one measurement a line, "item side index inches", where item is spread,
' beam, circumference, typical or nontypical, side is left or right (any word for the spread),
' index is the circumference or tine number (0 for the spread and the beams), and inches is a
' decimal number. Lines starting with # are comments.
Imports Microsoft.Win32
Imports Mono.Unix
Imports Mono.Unix.Native

Public Class CaldarioDevice
    Public Const VendorID As String = "10c4"
    Public Const ProductID As String = "ea60"

    Private m_Port As String
    Private m_Serial As String
    Protected m_Reply As String
    Private m_DeviceEnd As String
    Private m_Link As Process
    Private WithEvents m_Line As IO.Ports.SerialPort

    Public Sub New(ByVal sRackFile As String, ByVal sPort As String, Optional ByVal sSerial As String = "CALDARIO01")
        m_Reply = BuildReply(sRackFile)
        m_Port = sPort
        m_Serial = sSerial
    End Sub

    ''' <summary>
    ''' The reply to "D": lines 0 to 52 hold the 212 values in the order that SetCaldarioData
    ''' reads them, four to a line after "16", each as three digits of inches and one of eighths;
    ''' lines 53 to 61 are the ones it ignores, filled with zeros. Every line ends in a carriage
    ''' return.
    ''' </summary>
    Public Shared Function BuildReply(ByVal sRackFile As String) As String
        Dim values As New Dictionary(Of String, Double)
        For Each sLine As String In IO.File.ReadAllLines(sRackFile)
            Dim parts As String() = sLine.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If parts.Length = 0 OrElse parts(0).StartsWith("#") Then Continue For
            If parts.Length <> 4 Then Throw New FormatException("Expected ""item side index inches"": " & sLine)
            Dim sKey As String = parts(0).ToLower()
            If sKey <> "spread" Then sKey &= " " & parts(1).ToLower() & " " & CInt(parts(2))
            values(sKey) = Double.Parse(parts(3), Globalization.CultureInfo.InvariantCulture)
        Next

        Dim order As New List(Of String) From {"spread"}
        For Each sSide As String In New String() {"right", "left"}
            For i As Integer = 1 To 4
                order.Add("circumference " & sSide & " " & i)
            Next
            order.Add("beam " & sSide & " 0")
            For i As Integer = 1 To 50
                order.Add("typical " & sSide & " " & i)
            Next
            For i As Integer = 1 To 50
                order.Add("nontypical " & sSide & " " & i)
            Next
        Next
        order.Add("pedicle")
        For Each sKey As String In values.Keys
            If Not order.Contains(sKey) Then Throw New FormatException("Unknown measurement: " & sKey)
        Next

        Dim reply As New Text.StringBuilder
        For nLine As Integer = 0 To 61
            reply.Append("16")
            For nField As Integer = nLine * 4 To nLine * 4 + 3
                Dim dValue As Double = 0
                If nField < order.Count AndAlso values.ContainsKey(order(nField)) Then dValue = values(order(nField))
                Dim nEighths As Integer = CInt(Math.Round(dValue * 8))
                reply.Append((nEighths \ 8).ToString("000") & (nEighths Mod 8).ToString())
            Next
            reply.Append(ControlChars.Cr)
        Next
        Return reply.ToString()
    End Function

    Private ReadOnly Property RegistryKey() As String
        Get
            Return "System\CurrentControlSet\enum\USB\Vid_" & VendorID & "&Pid_" & ProductID & "\" & m_Serial
        End Get
    End Property

    Private ReadOnly Property DeviceFile() As String
        Get
            Dim sDir As String = Environment.GetEnvironmentVariable("CALDARIO_CP210X_DIR")
            If sDir = "" Then sDir = "/tmp/caldario-cp210x"
            Return IO.Path.Combine(sDir, m_Serial)
        End Get
    End Property

    Public Sub Start()
        m_DeviceEnd = IO.Path.Combine(IO.Path.GetTempPath(), "caldario-device-" & m_Serial)
        ' Links left by a stand-in that did not stop would otherwise be taken for the new ones.
        For Each sLink As String In New String() {m_Port, m_DeviceEnd}
            Dim link As New UnixSymbolicLinkInfo(sLink)
            If link.Exists AndAlso link.IsSymbolicLink Then link.Delete()
        Next
        Dim psi As New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & m_Port & " pty,raw,echo=0,link=" & m_DeviceEnd)
        psi.UseShellExecute = False
        m_Link = Process.Start(psi)
        Dim dStart As DateTime = DateTime.Now
        While Not (IO.File.Exists(m_Port) AndAlso IO.File.Exists(m_DeviceEnd))
            If m_Link.HasExited OrElse (DateTime.Now - dStart).TotalSeconds > 10 Then
                Throw New InvalidOperationException("socat could not make the port " & m_Port & ".")
            End If
            Threading.Thread.Sleep(50)
        End While
        m_Line = New IO.Ports.SerialPort()
        m_Line.PortName = m_DeviceEnd
        m_Line.Open()

        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(DeviceFile))
        IO.File.WriteAllText(DeviceFile, VendorID & " " & ProductID & " " & m_Serial & vbLf)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(RegistryKey & "\Device Parameters")
            key.SetValue("PortName", m_Port)
        End Using
    End Sub

    Private Sub m_Line_DataReceived(ByVal sender As Object, ByVal e As IO.Ports.SerialDataReceivedEventArgs) Handles m_Line.DataReceived
        For Each c As Char In m_Line.ReadExisting()
            If c = "D"c Then m_Line.Write(m_Reply)
        Next
    End Sub

    Public Sub [Stop]()
        If IO.File.Exists(DeviceFile) Then IO.File.Delete(DeviceFile)
        Registry.LocalMachine.DeleteSubKeyTree(RegistryKey, False)
        If m_Line IsNot Nothing Then m_Line.Close()
        If m_Link IsNot Nothing AndAlso Not m_Link.HasExited Then
            ' SIGTERM, so that socat removes its links as it ends.
            Syscall.kill(m_Link.Id, Signum.SIGTERM)
            m_Link.WaitForExit()
        End If
    End Sub

    Public Shared Function Main(ByVal args As String()) As Integer
        If args.Length < 1 OrElse args.Length > 2 Then
            Console.Error.WriteLine("usage: mono CaldarioDevice.exe RACKFILE [PORT]   (PORT defaults to /dev/ttyUSB0)")
            Return 2
        End If
        Dim device As New CaldarioDevice(args(0), If(args.Length > 1, args(1), "/dev/ttyUSB0"))
        device.Start()
        Console.WriteLine("Caldario stand-in attached on " & device.m_Port & " (serial " & device.m_Serial & "). Ctrl+C stops it.")
        UnixSignal.WaitAny(New UnixSignal() {New UnixSignal(Signum.SIGINT), New UnixSignal(Signum.SIGTERM)})
        device.Stop()
        Console.WriteLine("Caldario stand-in detached.")
        Return 0
    End Function
End Class
