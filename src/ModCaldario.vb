' Keeps app-wide state and rack enumerations, and finds the COM port of an attached CP210x USB
' serial device. GetDevicePort walks the devices through the native DLL declared at the bottom,
' opening each one by index, reading its VID, PID and serial number, then closing it. It passes
' those values to GetPortNumXP2000Vista. That function builds a USB device key name, using
' ConvertToString to turn the serial bytes into text, and reads PortName from that key in the
' local machine registry. Each native call reports success through a Short status compared with
' CP210x_SUCCESS, so every later call depends on the one before it having succeeded.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports Microsoft.Win32.Registry

Public Module ModCaldario
    ''' <summary>
    ''' Shared across the program through the module; nothing in this module reads or writes it or
    ''' cHunterInfo.
    ''' </summary>
    Public gsCurrentDB As String
    Public cHunterInfo As HunterInfo

    ' CP210x DLL declarations
    Public Const CP210x_RETURN_SERIAL_NUMBER As Integer = &H0
    Public Const CP210x_RETURN_DESCRIPTION As Integer = &H1
    Public Const CP210x_RETURN_FULL_PATH As Integer = &H2
    Public Const CP210x_SUCCESS As Integer = &H0
    Public Const CP210x_DEVICE_NOT_FOUND As Integer = &HFF
    Public Const CP210x_INVALID_HANDLE As Integer = &H1
    Public Const CP210x_INVALID_PARAMETER As Integer = &H2
    Public Const CP210x_DEVICE_IO_FAILED As Integer = &H3
    Public Const CP210x_MAX_DEVICE_STRLEN As Integer = 256
    Public Const CP210x_MAX_PRODUCT_STRLEN As Integer = 126
    Public Const CP210x_MAX_SERIAL_STRLEN As Integer = 63
    Public Const CP210x_MAX_MAXPOWER As Integer = 250
    Public Const INVALID_HANDLE_VALUE As Integer = &H1

    ''' <summary>
    ''' Values start at 1, so a variable of this type left at its default of 0 holds no named
    ''' member.
    ''' </summary>
    Public Enum RackItemType
        Beam = 1
        Circumference = 2
        TypicalTine = 3
        NonTypicalTine = 4
        Spread = 5
        LongestBeam = 6
        AllTypicalTines = 7
    End Enum

    ''' <summary>
    ''' NONE is given the explicit value 3 rather than 0, so an unset RackSide variable (0) matches
    ''' none of these members.
    ''' </summary>
    Public Enum RackSide
        Left = 1
        Right = 2
        NONE = 3
    End Enum

    ''' <summary>
    ''' Opens each attached CP210x device by index, reads its VID, PID and serial number, and looks
    ''' its port up in the registry. The result comes from the last device that opened and was
    ''' read. With no such device it is "".
    ''' </summary>
    Public Function GetDevicePort() As String
        '-----------------------------------------------
        'Use a CP210x driver to obtain the COM port
        'associated with a specified attached device
        '-----------------------------------------------
        Dim lCt As Long
        Dim uHandle As Long
        ' A VB array bound is the upper index, so this buffer has 64 bytes, indices 0 to 63.
        Dim snString(CP210x_MAX_SERIAL_STRLEN) As Byte
        Dim retCode As Integer
        Dim i As Integer
        Dim sPortNum As String = ""
        Dim vid, pid, snLength As Long

        'Get number of devices
        CP210x_GetNumDevices(lCt)
        ' CP210x_Open replaces this value through its ByRef handle parameter before any other call
        ' uses it.
        uHandle = INVALID_HANDLE_VALUE

        'Check each device & extract requested data
        For i = 0 To lCt - 1

            retCode = CP210x_Open(i, uHandle)
            If retCode = CP210x_SUCCESS Then

                retCode = CP210x_GetDeviceVid(uHandle, vid)
                If retCode = CP210x_SUCCESS Then

                    retCode = CP210x_GetDevicePid(uHandle, pid)
                    If retCode = CP210x_SUCCESS Then

                        ' Passing snString(0) ByRef hands the native call the start of the buffer;
                        ' it writes the serial there and its byte count into snLength, which
                        ' ConvertToString later uses to know how many bytes to read.
                        retCode = CP210x_GetDeviceSerialNumber(uHandle, snString(0), snLength, True)
                        ' The port is looked up only with the IDs and serial read from this
                        ' device.
                        If retCode = CP210x_SUCCESS Then
                            ' A registry miss for this device still assigns its result here,
                            ' replacing any port found for an earlier device.
                            sPortNum = GetPortNumXP2000Vista(vid, pid, snString, snLength)
                        End If
                    End If
                End If
                ' Each opened handle is closed once.
                CP210x_Close(uHandle)
            End If

        Next

        GetDevicePort = sPortNum
    End Function


    ''' <summary>
    ''' Maps each byte to one character with Chr and reads only the first ConvertLength bytes. For
    ''' example, bytes 65 and 66 with length 2 give "AB", and a length of 0 gives "".
    ''' </summary>
    Private Function ConvertToString(ByVal ConvertArray() As Byte, ByVal ConvertLength As Long) As String
        '----------------------------------------------------------
        'Convert an ANSI character byte array to a VB string
        '----------------------------------------------------------
        Dim sString As String
        Dim j As Integer
        sString = ""
        For j = 0 To ConvertLength - 1
            sString = sString & Chr(ConvertArray(j))
        Next j
        ConvertToString = sString
    End Function

    ''' <summary>
    ''' Tries two key layouts under the USB enum branch, first one with an interface suffix and then
    ''' one without. It returns the PortName of the first key that opens, or "" when neither key
    ''' opens.
    ''' </summary>
    Private Function GetPortNumXP2000Vista(ByVal Vid As Long, ByVal Pid As Long, ByVal SerialString() As Byte, ByVal SerialLength As Long) As String
        'Use this function for Windows XP, 2000, or Vista OSes
        'Get the com port for the specified device by searching 
        'the registry. Registry formats for XP, 2000 and Vista are different.
        Dim RegKey As RegistryKey 'Microsoft.Win32.Registry
        Dim RegKeyValue As RegistryKey
        Dim sKeyValue As String, sPortName As String
        ' Hex digits are lowercased and padded to four, keeping only the last four. For Vid &HAB,
        ' Pid &H1234 and serial bytes "0001", the key is "Vid_00ab&Pid_1234&Mi_00\0001_00".
        sKeyValue = "Vid_" + Right$("0000" + LCase$(Hex$(Vid)), 4) + "&Pid_" + Right$("0000" + LCase$(Hex$(Pid)), 4) + "&Mi_00\" + ConvertToString(SerialString, SerialLength) + "_00"
        RegKey = Microsoft.Win32.Registry.LocalMachine
        If Not RegKey Is Nothing Then
            ' The False argument opens the key read-only, and Windows registry names are
            ' case-insensitive, so "enum" matches the system's Enum key.
            RegKeyValue = RegKey.OpenSubKey("System\CurrentControlSet\enum\USB\" + sKeyValue + "\Device Parameters", False)
            If Not RegKeyValue Is Nothing Then
                ' GetValue returns an Object, which Option Strict Off converts to String. If
                ' PortName is absent, GetValue returns Nothing and that becomes the result.
                sPortName = RegKeyValue.GetValue("PortName")
                RegKeyValue.Close()
            Else
                ' This is the second layout, without the interface part. With the same example it
                ' is "Vid_00ab&Pid_1234\0001".
                sKeyValue = "Vid_" + Right$("0000" + LCase$(Hex$(Vid)), 4) + "&Pid_" + Right$("0000" + LCase$(Hex$(Pid)), 4) + "\" + ConvertToString(SerialString, SerialLength)

                RegKeyValue = RegKey.OpenSubKey("System\CurrentControlSet\enum\USB\" + sKeyValue + "\Device Parameters", False)
                If Not RegKeyValue Is Nothing Then
                    sPortName = RegKeyValue.GetValue("PortName")
                    RegKeyValue.Close()
                Else
                    sPortName = ""
                End If
            End If
            RegKey.Close()
        Else
            sPortName = ""
        End If
        GetPortNumXP2000Vista = sPortName
    End Function

#Region " CP210x API Declarations "
    ''' <summary>
    ''' Each function returns a Short status, and outputs come back through ByRef parameters. This
    ''' module calls only GetNumDevices, Open, Close, GetDeviceVid, GetDevicePid and
    ''' GetDeviceSerialNumber.
    ''' </summary>
    Declare Auto Function CP210x_GetNumDevices Lib "CP210xManufacturing.dll" Alias "CP210x_GetNumDevices" (ByRef lpwdNumDevices As UInt32) As Short
    Declare Auto Function CP210x_GetProductString Lib "CP210xManufacturing.dll" Alias "CP210x_GetProductString" (ByVal dwDeviceNum As UInt32, ByRef lpvDeviceString As Byte, ByVal dwFlags As UInt32) As Short
    Declare Auto Function CP210x_Open Lib "CP210xManufacturing.dll" Alias "CP210x_Open" (ByVal dwDevice As Integer, ByRef cyHandle As UInt32) As Short
    Declare Auto Function CP210x_Close Lib "CP210xManufacturing.dll" Alias "CP210x_Close" (ByVal cyHandle As UInt32) As Short
    Declare Auto Function CP210x_Reset Lib "CP210xManufacturing.dll" Alias "CP210x_Reset" (ByVal cyHandle As UInt32) As Short
    ' Set/Write Descriptor Values
    Declare Auto Function CP210x_SetVid Lib "CP210xManufacturing.dll" Alias "CP210x_SetVid" (ByVal cyHandle As UInt32, ByVal wVid As UInt32) As Short
    Declare Auto Function CP210x_SetPid Lib "CP210xManufacturing.dll" Alias "CP210x_SetPid" (ByVal cyHandle As UInt32, ByVal wPid As UInt16) As Short
    Declare Auto Function CP210x_SetProductString Lib "CP210xManufacturing.dll" Alias "CP210x_SetProductString" (ByVal cyHandle As UInt32, ByRef lpProduct As Byte, ByVal bLength As UInt32) As Short
    Declare Auto Function CP210x_SetSerialNumber Lib "CP210xManufacturing.dll" Alias "CP210x_SetSerialNumber" (ByVal cyHandle As UInt32, ByRef lpSerialNumber As Byte, ByVal bLength As UInt32) As Short
    Declare Auto Function CP210x_SetSelfPower Lib "CP210xManufacturing.dll" Alias "CP210x_SetSelfPower" (ByVal cyHandle As UInt32, ByVal bSelfPower As Boolean) As Short
    Declare Auto Function CP210x_SetMaxPower Lib "CP210xManufacturing.dll" Alias "CP210x_SetMaxPower" (ByVal cyHandle As UInt32, ByVal bMaxPower As UInt32) As Short
    Declare Auto Function CP210x_SetDeviceVersion Lib "CP210xManufacturing.dll" Alias "CP210x_SetDeviceVersion" (ByVal cyHandle As UInt32, ByVal wVersion As UInt32) As Short
    ' Get/Read Descriptor Values
    Declare Auto Function CP210x_GetDeviceVid Lib "CP210xManufacturing.dll" Alias "CP210x_GetDeviceVid" (ByVal cyHandle As UInt32, ByRef wVid As UInt32) As Short
    Declare Auto Function CP210x_GetDevicePid Lib "CP210xManufacturing.dll" Alias "CP210x_GetDevicePid" (ByVal cyHandle As UInt32, ByRef wPid As UInt32) As Short
    Declare Auto Function CP210x_GetDeviceProductString Lib "CP210xManufacturing.dll" Alias "CP210x_GetDeviceProductString" (ByVal cyHandle As UInt32, ByRef lpProduct As Byte, ByRef bLength As UInt32) As Short
    Declare Auto Function CP210x_GetDeviceSerialNumber Lib "CP210xManufacturing.dll" Alias "CP210x_GetDeviceSerialNumber" (ByVal cyHandle As UInt32, ByRef lpSerialNumber As Byte, ByRef bLength As UInt32, ByVal bConvertToUnicode As Boolean) As Short
    Declare Auto Function CP210x_GetSelfPower Lib "CP210xManufacturing.dll" Alias "CP210x_GetSelfPower" (ByVal cyHandle As UInt32, ByRef bSelfPower As Boolean) As Short
    Declare Auto Function CP210x_GetMaxPower Lib "CP210xManufacturing.dll" Alias "CP210x_GetMaxPower" (ByVal cyHandle As UInt32, ByRef bMaxPower As UInt32) As Short
    Declare Auto Function CP210x_GetDeviceVersion Lib "CP210xManufacturing.dll" Alias "CP210x_GetDeviceVersion" (ByVal cyHandle As UInt32, ByRef wVersion As UInt32) As Short
#End Region

End Module
