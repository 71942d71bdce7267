' Stand-in for System.IO.Ports.SerialPort, whose Mono implementation cannot open a pseudo-terminal
' (Open fails setting DTR/RTS) and never raises DataReceived. It has only the members that
' CaldarioCommunication and fSetup use. It opens the named device file through the C library,
' refuses a name that is no terminal device, and raises DataReceived (EventType Chars) from a
' background thread as bytes arrive, as the port does on Windows. Line settings are left as the
' device file has them.
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
        Private m_EventType As SerialData

        Friend Sub New(ByVal eventType As SerialData)
            m_EventType = eventType
        End Sub

        Public ReadOnly Property EventType() As SerialData
            Get
                Return m_EventType
            End Get
        End Property
    End Class

    Public Class SerialErrorReceivedEventArgs
        Inherits EventArgs
        Private m_EventType As SerialError

        Friend Sub New(ByVal eventType As SerialError)
            m_EventType = eventType
        End Sub

        Public ReadOnly Property EventType() As SerialError
            Get
                Return m_EventType
            End Get
        End Property
    End Class

    Public Class SerialPort
        Implements IDisposable

        Private Const O_RDWR As Integer = 2
        Private Const O_NOCTTY As Integer = &H100
        Private Const O_NONBLOCK As Integer = &H800
        Private Const POLLIN As Short = 1
        Private Const TCIFLUSH As Integer = 0
        Private Const TCOFLUSH As Integer = 1

        <StructLayout(LayoutKind.Sequential)>
        Private Structure PollFd
            Public fd As Integer
            Public events As Short
            Public revents As Short
        End Structure

        Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
        Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer
        Private Declare Function isatty Lib "libc" (ByVal fd As Integer) As Integer
        Private Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
        Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf As Byte(), ByVal count As IntPtr) As IntPtr
        Private Declare Function poll Lib "libc" (ByRef fds As PollFd, ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
        Private Declare Function tcflush Lib "libc" (ByVal fd As Integer, ByVal queueSelector As Integer) As Integer

        Public Event DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        Public Event ErrorReceived(ByVal sender As Object, ByVal e As SerialErrorReceivedEventArgs)

        Private m_fd As Integer = -1
        Private m_Received As New List(Of Byte)
        Private m_Reader As Thread

        Public Property PortName() As String = "COM1"

        Public ReadOnly Property IsOpen() As Boolean
            Get
                Return m_fd >= 0
            End Get
        End Property

        ''' <summary>
        ''' Serial ports as Mono lists them: the ttyS, ttyUSB and ttyACM devices.
        ''' </summary>
        Public Shared Function GetPortNames() As String()
            Dim names As New List(Of String)
            For Each sName As String In IO.Directory.GetFiles("/dev", "tty*")
                If sName.StartsWith("/dev/ttyS") OrElse sName.StartsWith("/dev/ttyUSB") OrElse sName.StartsWith("/dev/ttyACM") Then names.Add(sName)
            Next
            Return names.ToArray()
        End Function

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim fd As Integer = open(PortName, O_RDWR Or O_NOCTTY Or O_NONBLOCK)
            If fd < 0 Then Throw New IO.IOException("The port '" & PortName & "' does not exist.")
            If isatty(fd) = 0 Then
                close(fd)
                Throw New IO.IOException("The port '" & PortName & "' is not a serial port.")
            End If
            m_fd = fd
            m_Reader = New Thread(AddressOf ReadLoop)
            m_Reader.IsBackground = True
            m_Reader.Start(fd)
        End Sub

        ''' <summary>
        ''' Waits for bytes on the port, keeps them and announces them, until the port is closed.
        ''' </summary>
        Private Sub ReadLoop(ByVal state As Object)
            Dim fd As Integer = CInt(state)
            Dim buffer(4095) As Byte
            While m_fd = fd
                Dim pfd As New PollFd With {.fd = fd, .events = POLLIN}
                If poll(pfd, 1, 100) > 0 Then
                    Dim n As Integer = read(fd, buffer, New IntPtr(buffer.Length)).ToInt32()
                    If n > 0 Then
                        SyncLock m_Received
                            For i As Integer = 0 To n - 1
                                m_Received.Add(buffer(i))
                            Next
                        End SyncLock
                        RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs(SerialData.Chars))
                    Else
                        ' The other end is gone; wait rather than spin.
                        Thread.Sleep(100)
                    End If
                End If
            End While
        End Sub

        Public Sub Write(ByVal text As String)
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim bytes As Byte() = Global.System.Text.Encoding.ASCII.GetBytes(text)
            If write(m_fd, bytes, New IntPtr(bytes.Length)).ToInt32() <> bytes.Length Then
                RaiseEvent ErrorReceived(Me, New SerialErrorReceivedEventArgs(SerialError.TXFull))
                Throw New IO.IOException("The write to '" & PortName & "' failed.")
            End If
        End Sub

        Public Sub DiscardInBuffer()
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            tcflush(m_fd, TCIFLUSH)
            SyncLock m_Received
                m_Received.Clear()
            End SyncLock
        End Sub

        Public Sub DiscardOutBuffer()
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            tcflush(m_fd, TCOFLUSH)
        End Sub

        ''' <summary>
        ''' Unlike the public class, which throws InvalidOperationException when the port is not
        ''' open, this property has no open check and still counts bytes kept from before Close.
        ''' </summary>
        Public ReadOnly Property BytesToRead() As Integer
            Get
                SyncLock m_Received
                    Return m_Received.Count
                End SyncLock
            End Get
        End Property

        ''' <summary>
        ''' There is no open check here either: after Close this still returns and clears the kept
        ''' bytes, where the public class throws InvalidOperationException.
        ''' </summary>
        Public Function ReadExisting() As String
            SyncLock m_Received
                Dim sText As String = Text.Encoding.ASCII.GetString(m_Received.ToArray())
                m_Received.Clear()
                Return sText
            End SyncLock
        End Function

        ''' <summary>
        ''' Returns the next character received, waiting for one while the port is open.
        ''' </summary>
        Public Function ReadChar() As Integer
            ' There is no ReadTimeout: this waits as long as the port stays open.
            While IsOpen
                SyncLock m_Received
                    If m_Received.Count > 0 Then
                        ' The byte is returned as is, with no Encoding decoding as in the public
                        ' class, so a byte above 127 comes back as its own value rather than as a
                        ' question mark.
                        Dim c As Integer = m_Received(0)
                        m_Received.RemoveAt(0)
                        Return c
                    End If
                End SyncLock
                Thread.Sleep(10)
            End While
            Throw New InvalidOperationException("The port is closed.")
        End Function

        Public Sub Close()
            Dim fd As Integer = m_fd
            If fd < 0 Then Return
            m_fd = -1
            If m_Reader IsNot Nothing AndAlso m_Reader IsNot Thread.CurrentThread Then m_Reader.Join()
            close(fd)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
