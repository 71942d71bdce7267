Public Class CaldarioCommunication

    ''' <summary>
    ''' A new SerialPort is created for each open, and WithEvents lets the Handles clauses below
    ''' follow whichever one is assigned.
    ''' </summary>
    WithEvents msComm As IO.Ports.SerialPort
    ''' <summary>
    ''' Completed, InCompleteData and CommunicationFailed end a data read; TestSuccessful and
    ''' TestFailed end a port test. CommError carries exception text and can be raised several times
    ''' before the ending event.
    ''' </summary>
    Public Event Completed()
    Public Event InCompleteData(sMessage As String)
    Public Event TestSuccessful()
    Public Event TestFailed()
    Public Event CommError(sMessage As String)
    Public Event CommunicationFailed()
    ''' <summary>
    ''' Set by SendCommand; DataReceived uses it to decide whether incoming text is kept.
    ''' </summary>
    Private m_sCurrentCommand As String
    Private objRackData As RackData
    ''' <summary>
    ''' Reply text, appended by DataReceived on the serial port thread and read on the UI thread
    ''' after the wait ends.
    ''' </summary>
    Private sData As String
    ''' <summary>
    ''' Set by DataReceived or by the 30-second timeout to end WaitForCompletion.
    ''' </summary>
    Private bDoneReading As Boolean

    ''' <summary>
    ''' This is Nothing until a read first reaches parsing. After a failed parse it holds the partly
    ''' filled data from that attempt. After a failed validation it still holds the previous read.
    ''' </summary>
    Public ReadOnly Property RetrieveRackData() As RackData
        Get
            Return objRackData
        End Get
    End Property


    ''' <summary>
    ''' Opens the port named in My.Settings.CommPort and returns True when it is open. On failure it
    ''' raises CommError with the exception text and returns False, so CommError always comes before
    ''' the caller's failure event.
    ''' </summary>
    Private Function OpenCommPort()

        Try
            ' A new SerialPort with only PortName set uses the class defaults for baud rate,
            ' parity, data bits and stop bits. Assigning it to the WithEvents field attaches the
            ' Handles methods below to it.
            msComm = New IO.Ports.SerialPort
            msComm.PortName = My.Settings.CommPort
            msComm.Open()
            Return True
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Same as the overload above, but opens the port passed in; it is used by the port test.
    ''' </summary>
    Private Function OpenCommPort(sPortToOpen As String)

        Try
            msComm = New IO.Ports.SerialPort
            msComm.PortName = sPortToOpen
            msComm.Open()
            Return True
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
            Return False
        End Try

    End Function
    Private Sub SendCommand(sCommand As String)

        Try
            ' When the port is not open, nothing is sent and no event is raised.
            If msComm.IsOpen = True Then
                ' The command is stored before writing so that DataReceived, which can fire as
                ' soon as the device answers, already knows how to treat the reply.
                m_sCurrentCommand = sCommand
                ' Bytes left from an earlier exchange are dropped in both directions so they
                ' cannot be counted as part of this reply.
                msComm.DiscardInBuffer()
                msComm.DiscardOutBuffer()
                msComm.Write(sCommand)
            End If
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Splits the reply on CR and checks every line, continuing past a failure, so several
    ''' CommError events can come from one reply. An empty reply yields one empty line at index 0,
    ''' which fails.
    ''' </summary>
    Private Function ValidateResponse() As Boolean
        Try
            Dim bOK As Boolean = True
            ' The local sData shadows the field; Me.sData is the received text.
            Dim sData = Me.sData.Split(Chr(13))
            For i = 0 To UBound(sData)
                If CheckSum(i, sData(i)) = False Then bOK = False
            Next
            Return bOK
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks one CR-separated line of the reply. index is the line's position in the reply, and
    ''' only positions 0 to 60 are held to the rules below.
    ''' </summary>
    Private Function CheckSum(index As Integer, sItem As String) As Boolean
        Try
            Dim sTmp As String = Replace(sItem, ":", "")
            sTmp = Replace(sTmp, Chr(13), "")
            ' Lines at index 0 to 60 must be longer than two characters once ':' and CR are
            ' removed. Lines past 60 pass whatever they contain. For example, an empty piece at
            ' index 5 returns False, but the empty piece after a final CR at index 62 returns
            ' True.
            If Len(sTmp) > 2 And index <= 60 Then
                ' Only a "16" or "12" prefix returns from this branch. Any other prefix leaves the
                ' If without a Return, so the function yields False, the Boolean default.
                If sTmp.Substring(0, 2) = "16" Then
                    Dim iCheckSum As Integer = 0
                    Dim iCounter As Integer
                    Dim dbl As Double
                    sTmp = sItem.Replace(":", "").Replace(Chr(13), "")
                    'we need to get the checksum
                    For iCounter = 0 To sTmp.Length - 1
                        ' dbl is a Double, so each one-character string is converted to a number
                        ' here. Any non-digit character, such as a letter or a space, throws; the
                        ' Catch then raises CommError and returns False for this line.
                        dbl = sTmp.Substring(iCounter, 1)
                        iCheckSum = iCheckSum + (Not (dbl)) + 1
                    Next
                    For iCounter = 0 To sTmp.Length - 1
                        dbl = sTmp.Substring(iCounter, 1)
                        iCheckSum = iCheckSum + dbl
                    Next
                    If iCheckSum = 0 Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf sTmp.Substring(0, 2) = "12" Then
                    Return True
                End If
            Else
                If index > 60 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Blocks the caller on the UI thread until DataReceived reports a full reply or the timeout
    ''' passes. bDoneReading must be set to False before the command is sent, or the loop exits at
    ''' once.
    ''' </summary>
    Private Sub WaitForCompletion()

        Dim dTime As DateTime = Date.Now
        Do
            ' DoEvents keeps the status form painting while this loop spins, and it also lets
            ' other UI events run during the wait.
            Application.DoEvents()
            ' DateDiff counts whole-second boundaries crossed, so this fires after roughly 30 to
            ' 31 seconds. Setting bDoneReading here makes a timeout end the wait the same way as a
            ' full reply, and whatever partial text arrived is then validated like a full reply.
            If DateDiff(DateInterval.Second, dTime, DateTime.Now) > 30 Then
                bDoneReading = True
            End If
        Loop Until bDoneReading = True

    End Sub
    ''' <summary>
    ''' Sends "D" to the given port and raises TestSuccessful only when the reply validates. A port
    ''' that fails to open raises CommError and then TestFailed.
    ''' </summary>
    Public Sub TestCaldariocommV2(sPortToOpen As String)

        ' sData is cleared before the port opens so text from an earlier read is not counted
        ' toward the 62 carriage returns.
        sData = ""
        Dim objStatus As New fStatus
        objStatus.SetStatus("Testing Comm Port: " & sPortToOpen)
        objStatus.Show()
        bDoneReading = False
        If OpenCommPort(sPortToOpen) = True Then
            SendCommand("D")
            WaitForCompletion()
            ' The port is closed before validation; ValidateResponse reads only the text already
            ' collected in sData.
            ClosePort()
            objStatus.Hide()
            objStatus.Dispose()
            objStatus = Nothing
            If ValidateResponse() = True Then
                RaiseEvent TestSuccessful()
            Else
                RaiseEvent TestFailed()
            End If
        Else
            objStatus.Hide()
            objStatus.Dispose()
            objStatus = Nothing
            RaiseEvent TestFailed()
        End If


    End Sub
    ''' <summary>
    ''' Reads from the port saved in My.Settings.CommPort. Exactly one of Completed, InCompleteData
    ''' or CommunicationFailed ends the read, and CommError may come before any of them. After a
    ''' successful open, the port stays open through validation and parsing and is closed on every
    ''' path.
    ''' </summary>
    Public Sub GetCaldarioDataV2()

        Dim objStatus As New fStatus
        objStatus.SetStatus("Reading from the Caldario. Please wait...")
        objStatus.Show()
        sData = ""
        bDoneReading = False

        If OpenCommPort() = True Then
            SendCommand("D")
            WaitForCompletion()
            objStatus.SetStatus("Validating Data. Please wait....")
            ' The whole reply is validated before any value is parsed. A bad line therefore
            ' rejects the read without replacing objRackData.
            If ValidateResponse() = True Then
                objStatus.SetStatus("Setting Data. Please wait...")
                If SetCaldarioData() = True Then
                    ClosePort()
                    objStatus.Hide()
                    objStatus.Dispose()
                    objStatus = Nothing
                    ' Completed is raised after the port is closed and the status form disposed;
                    ' handlers read the result through RetrieveRackData.
                    RaiseEvent Completed()
                Else
                    ClosePort()
                    objStatus.Hide()
                    objStatus.Dispose()
                    objStatus = Nothing
                    RaiseEvent InCompleteData("The data from the Caldario could not be determined. Please try again.")
                End If
            Else
                ClosePort()
                objStatus.Hide()
                objStatus.Dispose()
                objStatus = Nothing
                'there was a comm failure in data download or input
                bDoneReading = True
                RaiseEvent CommunicationFailed()
            End If
        Else
            bDoneReading = True
            objStatus.Hide()
            objStatus.Dispose()
            objStatus = Nothing
            RaiseEvent CommunicationFailed()
        End If

    End Sub
    Private Sub ClosePort()
        Try
            msComm.Close()
            ' Clearing the WithEvents field also detaches its handlers, so events from the closed
            ' port no longer reach this class. If msComm is already Nothing, Close throws and the
            ' error is reported through CommError.
            msComm = Nothing
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new RackData from the received text, so values from an earlier read never mix into
    ''' this one. On any exception the partly filled object stays in objRackData, CommError is
    ''' raised and False is returned.
    ''' </summary>
    Private Function SetCaldarioData() As Boolean

        Dim x As Integer
        objRackData = New RackData
        Dim sTmp As String
        Try
            Dim sFirst As String
            Dim sSecond As String
            Dim sThird As String
            Dim sForth As String
            Dim sData = Me.sData.Split(Chr(13))

            For x = 0 To UBound(sData)
                sTmp = Replace(sData(x), ":", "")
                sTmp = Replace(sTmp, Chr(13), "")
                If Len(sTmp) > 2 And x <= 60 Then
                    If sTmp.Substring(0, 2) = "16" Then
                        ' After the two-character prefix a data line must hold at least 16
                        ' characters, cut into four 4-character fields; characters beyond 16 are
                        ' ignored. For example, "16AAAABBBBCCCCDDDD" gives sFirst "AAAA", sSecond
                        ' "BBBB", sThird "CCCC" and sForth "DDDD". A shorter line makes Substring
                        ' throw, and the whole parse returns False.
                        sTmp = sTmp.Substring(2, sTmp.Length - 2)
                        sFirst = sTmp.Substring(0, 4)
                        sSecond = sTmp.Substring(4, 4)
                        sThird = sTmp.Substring(8, 4)
                        sForth = sTmp.Substring(12, 4)
                        Select Case x
                            Case 58
                                'checksum
                            Case 59
                                'checksum
                            Case 0
                                'right rack
                                'right spread, xxxx, right circumference 1, xxxx, right circumference 2, xxxx, right circumference 3, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.Spread, 1, ModCaldario.RackSide.NONE, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 1, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 2, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 3, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 1
                                'right circumference 4, xxxx, right beam length, xxxx, right typical tine 1, xxxx, right typical tine 2, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 4, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.Beam, 1, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 1, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 2, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 2
                                'right typical tine 3, xxxx, right typical tine 4, xxxx, right typical tine 5, xxxx, right typical tine 6, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 3, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 4, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 5, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 6, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 3
                                'right typical tine 7, xxxx, right typical tine 8, xxxx, right typical tine 9, xxxx, right typical tine 10, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 7, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 8, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 9, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 10, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 4
                                'right typical tine 11, xxxx, right typical tine 12, xxxx, right typical tine 13, xxxx, right typical tine 14, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 11, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 12, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 13, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 14, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 5
                                'right typical tine 15, xxxx, right typical tine 16, xxxx, right typical tine 17, xxxx, right typical tine 18, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 15, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 16, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 17, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 18, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 6
                                'right typical tine 19, xxxx, right typical tine 20, xxxx, right typical tine 21, xxxx, right typical tine 22, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 19, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 20, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 21, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 22, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 7
                                'right typical tine 23, xxxx, right typical tine 24, xxxx, right typical tine 25, xxxx, right typical tine 26, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 23, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 24, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 25, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 26, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 8
                                'right typical tine 27, xxxx, right typical tine 28, xxxx, right typical tine 29, xxxx, right typical tine 30, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 27, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 28, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 29, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 30, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 9
                                'right typical tine 31, xxxx, right typical tine 32, xxxx, right typical tine 33, xxxx, right typical tine 34, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 31, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 32, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 33, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 34, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 10
                                'right typical tine 35, xxxx, right typical tine 36, xxxx, right typical tine 37, xxxx, right typical tine 38, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 35, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 36, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 37, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 38, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 11
                                'right typical tine 39, xxxx, right typical tine 40, xxxx, right typical tine 41, xxxx, right typical tine 42, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 39, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 40, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 41, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 42, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 12
                                'right typical tine 43, xxxx, right typical tine 44, xxxx, right typical tine 45, xxxx, right typical tine 46, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 43, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 44, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 45, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 46, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 13
                                'right typical tine 47, xxxx, right typical tine 48, xxxx, right typical tine 49, xxxx, right typical tine 50, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 47, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 48, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 49, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 50, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 14
                                'right nontypical tine 1, xxxx, right nontypical tine 2, xxxx, right nontypical tine 3, xxxx, right nontypical tine 4, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 1, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 2, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 3, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 4, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 15
                                'right nontypical tine 5, xxxx, right nontypical tine 6, xxxx, right nontypical tine 7, xxxx, right nontypical tine 8, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 5, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 6, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 7, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 8, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 16
                                'right nontypical tine 9, xxxx, right nontypical tine 10, xxxx, right nontypical tine 11, xxxx, right nontypical tine 12, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 9, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 10, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 11, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 12, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 17
                                'right nontypical tine 13, xxxx, right nontypical tine 14, xxxx, right nontypical tine 15, xxxx, right nontypical tine 16, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 13, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 14, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 15, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 16, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 18
                                'right nontypical tine 17, xxxx, right nontypical tine 18, xxxx, right nontypical tine 19, xxxx, right nontypical tine 20, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 17, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 18, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 19, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 20, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 19
                                'right nontypical tine 21, xxxx, right nontypical tine 22, xxxx, right nontypical tine 23, xxxx, right nontypical tine 24, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 21, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 22, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 23, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 24, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 20
                                'right nontypical tine 25, xxxx, right nontypical tine 26, xxxx, right nontypical tine 27, xxxx, right nontypical tine 28, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 25, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 26, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 27, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 28, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 21
                                'right nontypical tine 29, xxxx, right nontypical tine 30, xxxx, right nontypical tine 31, xxxx, right nontypical tine 32, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 29, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 30, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 31, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 32, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 22
                                'right nontypical tine 33, xxxx, right nontypical tine 34, xxxx, right nontypical tine 35, xxxx, right nontypical tine 36, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 33, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 34, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 35, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 36, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 23
                                'right nontypical tine 37, xxxx, right nontypical tine 38, xxxx, right nontypical tine 39, xxxx, right nontypical tine 40, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 37, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 38, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 39, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 40, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 24
                                'right nontypical tine 41, xxxx, right nontypical tine 42, xxxx, right nontypical tine 43, xxxx, right nontypical tine 44, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 41, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 42, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 43, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 44, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 25
                                'right nontypical tine 45, xxxx, right nontypical tine 46, xxxx, right nontypical tine 47, xxxx, right nontypical tine 48, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 45, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 46, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 47, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 48, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sForth))
                            Case 26
                                'right nontypical tine 49, xxxx, right nontypical tine 50, xxxx, left circumference 1, xxxx, left circumference 2, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 49, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 50, ModCaldario.RackSide.Right, RackFunctions.StringToDouble(sSecond))
                                ' This line switches sides halfway: its first two fields are right
                                ' nontypical tines 49 and 50, its last two are left circumferences
                                ' 1 and 2.
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 1, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 2, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 27
                                'left circumference 3, xxxx, left circumference 4, xxxx, left beam length, xxxx, left typical tine 1, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 3, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.Circumference, 4, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.Beam, 1, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 1, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 28
                                'left typical tine 2, xxxx, left typical tine 3, xxxx, left typical tine 4, xxxx, left typical tine 5, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 2, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 3, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 4, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 5, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 29
                                'left typical tine 6, xxxx, left typical tine 7, xxxx, left typical tine 8, xxxx, left typical tine 9, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 6, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 7, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 8, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 9, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 30
                                'left typical tine 10, xxxx, left typical tine 11, xxxx, left typical tine 12, xxxx, left typical tine 13, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 10, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 11, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 12, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 13, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 31
                                'left typical tine 14, xxxx, left typical tine 15, xxxx, left typical tine 16, xxxx, left typical tine 17, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 14, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 15, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 16, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 17, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 32
                                'left typical tine 18, xxxx, left typical tine 19, xxxx, left typical tine 20, xxxx, left typical tine 21, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 18, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 19, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 20, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 21, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 33
                                'left typical tine 22, xxxx, left typical tine 23, xxxx, left typical tine 24, xxxx, left typical tine 25, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 22, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 23, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 24, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 25, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 34
                                'left typical tine 26, xxxx, left typical tine 27, xxxx, left typical tine 28, xxxx, left typical tine 29, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 26, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 27, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 28, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 29, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 35
                                'left typical tine 30, xxxx, left typical tine 31, xxxx, left typical tine 32, xxxx, left typical tine 33, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 30, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 31, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 32, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 33, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 36
                                'left typical tine 34, xxxx, left typical tine 35, xxxx, left typical tine 36, xxxx, left typical tine 37, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 34, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 35, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 36, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 37, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 37
                                'left typical tine 38, xxxx, left typical tine 39, xxxx, left typical tine 40, xxxx, left typical tine 41, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 38, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 39, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 40, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 41, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 38
                                'left typical tine 42, xxxx, left typical tine 43, xxxx, left typical tine 44, xxxx, left typical tine 45, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 42, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 43, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 44, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 45, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 39
                                'left typical tine 46, xxxx, left typical tine 47, xxxx, left typical tine 48, xxxx, left typical tine 49, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 46, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 47, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 48, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 49, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            ' Left typical tines end and left nontypical tines begin inside this
                            ' line: typical tine 50, then nontypical tines 1 to 3.
                            Case 40
                                'left typical tine 50, xxxx, left nontypical tine 1, xxxx, left nontypical tine 2, xxxx, left nontypical tine 3, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.TypicalTine, 50, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 1, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 2, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 3, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 41
                                'left nontypical tine 4, xxxx, left nontypical tine 5, xxxx, left nontypical tine 6, xxxx, left nontypical tine 7, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 4, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 5, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 6, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 7, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 42
                                'left nontypical tine 8, xxxx, left nontypical tine 9, xxxx, left nontypical tine 10, xxxx, left nontypical tine 11, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 8, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 9, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 10, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 11, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 43
                                'left nontypical tine 12, xxxx, left nontypical tine 13, xxxx, left nontypical tine 14, xxxx, left nontypical tine 15, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 12, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 13, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 14, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 15, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 44
                                'left nontypical tine 16, xxxx, left nontypical tine 17, xxxx, left nontypical tine 18, xxxx, left nontypical tine 19, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 16, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 17, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 18, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 19, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 45
                                'left nontypical tine 20, xxxx, left nontypical tine 21, xxxx, left nontypical tine 22, xxxx, left nontypical tine 23, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 20, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 21, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 22, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 23, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 46
                                'left nontypical tine 24, xxxx, left nontypical tine 25, xxxx, left nontypical tine 26, xxxx, left nontypical tine 27, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 24, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 25, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 26, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 27, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 47
                                'left nontypical tine 28, xxxx, left nontypical tine 29, xxxx, left nontypical tine 30, xxxx, left nontypical tine 31, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 28, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 29, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 30, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 31, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 48
                                'left nontypical tine 32, xxxx, left nontypical tine 33, xxxx, left nontypical tine 34, xxxx, left nontypical tine 35, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 32, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 33, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 34, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 35, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 49
                                'left nontypical tine 36, xxxx, left nontypical tine 37, xxxx, left nontypical tine 38, xxxx, left nontypical tine 39, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 36, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 37, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 38, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 39, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 50
                                'left nontypical tine 40, xxxx, left nontypical tine 41, xxxx, left nontypical tine 42, xxxx, left nontypical tine 43, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 40, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 41, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 42, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 43, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 51
                                'left nontypical tine 44, xxxx, left nontypical tine 45, xxxx, left nontypical tine 46, xxxx, left nontypical tine 47, xxxx 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 44, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 45, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 46, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 47, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sForth))
                            Case 52
                                'left nontypical tine 48, xxxx, left nontypical tine 49, xxxx, left nontypical tine 50, xxxx, pedicle height/hole 31** 
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 48, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sFirst))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 49, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sSecond))
                                objRackData.AddItem(ModCaldario.RackItemType.NonTypicalTine, 50, ModCaldario.RackSide.Left, RackFunctions.StringToDouble(sThird))
                                'ignore pedicle height
                            Case 53
                                'right rear 2 hole, xxxx, right rear 3 hole, xxxx, right rear 4 hole, xxxx, right rear 5 hole, xxxx 
                                '4 measurements of 4, BUT these are side looking, not required.
                            Case 54
                                'right top 2 hole, xxxx, right top 3 hole, xxxx, right top 4 hole, xxxx, right top 5 hole, xxxx 
                                '4 measurements of 4, BUT these are top looking, we only want side looking.
                            Case 55
                                'left top 5 hole, xxxx, left top 4 hole, xxxx, left top 3 hole, xxxx, left top 2 hole, xxxx 
                                '4 measurements of 4, BUT these are top looking, we only want side looking.
                            Case 56
                                'left rear 5 hole, xxxx, left rear 4 hole, xxxx, left rear 3 hole, xxxx, left rear 2 hole, xxxx 
                                '4 measurements of 4, BUT these are side looking, not required.
                            Case 57
                                '2 ON RECORD LENGHT, xxx, SPARE, xxx
                                'IGNORE THIS
                        End Select
                    End If
                End If
            Next
            ' The score is computed once, after every line has been added, so it covers exactly
            ' the items that were present in the reply.
            objRackData.CalculateScore()
            ' True means only that no exception occurred, not that all 53 data lines (0 to 52)
            ' were found. A reply missing some lines still returns True and leads to Completed.
            Return True
        Catch ex As Exception
            RaiseEvent CommError(ex.Message)
            Return False
        End Try
    End Function
    Private Function msComm_ReadCharData() As String

        Dim sTmp As String = ""
        Threading.Thread.Sleep(360)
        If msComm.BytesToRead > 0 Then
            Do
                sTmp = sTmp & Chr(msComm.ReadChar)
            Loop Until msComm.BytesToRead = 0
        End If
        Return sTmp

    End Function

    Private Sub msComm_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles msComm.DataReceived

        If e.EventType = IO.Ports.SerialData.Chars Then
            ' Text is kept only while "D" or "S" is the current command. With any other command,
            ' or none, the bytes stay in the port's buffer until DiscardInBuffer or Close.
            If m_sCurrentCommand = "D" Then
                ' ReadExisting returns whatever has arrived so far, which can end in the middle of
                ' a line. Lines are split only after the whole reply is collected.
                sData = sData & msComm.ReadExisting()
                ' Completion is counted in carriage returns: 62 of them split the text into 63
                ' pieces, so UBound is 62. With fewer, WaitForCompletion runs to its 30-second
                ' timeout. This handler runs on a worker thread of the serial port, not the UI
                ' thread, and bDoneReading is its only signal back to the wait loop.
                If UBound(sData.Split(Chr(13))) >= 62 Then bDoneReading = True
            End If
            ' Text after an "S" command is appended but never sets bDoneReading, so a wait that
            ' follows it ends only on the 30-second timeout.
            If m_sCurrentCommand = "S" Then sData = sData & msComm.ReadExisting()
        End If

    End Sub
    Private Sub msComm_ErrorReceived(sender As Object, e As IO.Ports.SerialErrorReceivedEventArgs) Handles msComm.ErrorReceived

        ' e.EventType is joined with & as its numeric enum value, not its name. This handler runs
        ' on the serial port's worker thread.
        MsgBox("Comm Error: " & e.EventType)

    End Sub
End Class
