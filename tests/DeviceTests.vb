Imports CaldarioDevice

Public Class DeviceTests

    ''' <summary>
    ''' The device stand-in with its reply changed, for the reads that must fail.
    ''' </summary>
    Private Class AlteredDevice
        Inherits CaldarioDevice.CaldarioDevice
        Public Sub New(ByVal sPort As String, ByVal change As Func(Of String, String))
            MyBase.New(Racks.WriteRackFile(), sPort, "ALTERED01")
            ' Only the reply is changed; the rack file and the rest of the device are as in the
            ' base class.
            m_Reply = change(m_Reply)
        End Sub
    End Class

    Private Shared Function NewPort() As String
        ' Each test gets its own device path, made of eight hex digits of a GUID under the temp
        ' folder, so parallel or repeated runs do not share a port.
        Return IO.Path.Combine(IO.Path.GetTempPath(), "caldario-test-tty" & Guid.NewGuid().ToString("N").Substring(0, 8))
    End Function

    <Fact>
    Public Sub ReadScoreFindsTheDeviceReadsTheRackAndShowsItsScoresAfterTheHunterEntry()
        Dim sPort As String = NewPort()
        Dim device As New CaldarioDevice.CaldarioDevice(Racks.WriteRackFile(), sPort)
        device.Start()
        ' Stop is in Finally, so a failed assertion cannot leave the device or its path behind.
        Try
            Ui.Run(Sub()
                       Dim main As frmMain = Ui.StartProgram()
                       ' Ui.StartProgram must have found the running device and stored its path as
                       ' the port.
                       Assert.Equal(sPort, Global.Caldario.My.MySettings.Default.CommPort)
                       Ui.OnModal = Sub(f As Form)
                                        Dim entry As fHunterInfo = CType(f, fHunterInfo)
                                        entry.txtHunterName.Text = "Read Test"
                                        entry.cboSpecies.SelectedValue = "Whitetail Deer"
                                        entry.btnContinue.PerformClick()
                                    End Sub
                       main.btnReadScore.PerformClick()
                       Assert.Empty(Ui.Shown)
                       Assert.Equal("Read Test", main.lblHunterName.Text)
                       ' Values are shown in eighths: 18.5 becomes "18 4/8", and a whole 23 keeps
                       ' a trailing space where the fraction would go.
                       Assert.Equal("18 4/8", main.lblLSpreadValue.Text)
                       Assert.Equal("23 ", main.lblRSpreadValue.Text)
                       Assert.Equal("BTR", main.lblScore1Hdr.Text)
                       Assert.Equal("118 ", main.lblScore1Value.Text)
                       ' The net typical 127.5 shows as "127 4/8".
                       Assert.Equal("127 4/8", main.lblScore7Value.Text)
                       Assert.Equal("Total: ", main.spltr.Panel1.Controls("LblLeftTotal0").Text)
                       Assert.Equal(118.0, CDbl(Ui.Query("Select BTR from tblHunterInfo where HunterName = 'Read Test'").Rows(0)(0)))
                       main.Dispose()
                   End Sub)
        Finally
            device.Stop()
        End Try
        Assert.Equal("", GetDevicePort())
        ' After Stop, the device path must be gone as a symbolic link.
        Assert.False(New Mono.Unix.UnixSymbolicLinkInfo(sPort).Exists)
    End Sub

    <Fact>
    Public Sub RepliesThatBreakTheLineRulesEndInCommunicationFailed()
        ' The first change replaces the reply's first six characters, and the second inserts a
        ' carriage return after its twentieth character.
        Dim changes As New List(Of Func(Of String, String)) From {
            Function(s) "16ABCD" & s.Substring(6),
            Function(s) s.Substring(0, 20) & ControlChars.Cr & s.Substring(20)}
        For Each change As Func(Of String, String) In changes
            Dim sPort As String = NewPort()
            Dim device As New AlteredDevice(sPort, change)
            device.Start()
            Try
                Ui.Run(Sub()
                           ' No Ui.StartProgram runs here, so the port is set directly to this
                           ' device's path.
                           Global.Caldario.My.MySettings.Default.CommPort = sPort
                           Dim failed As Boolean = False
                           Dim completed As Boolean = False
                           Dim comm As New CaldarioCommunication
                           AddHandler comm.CommunicationFailed, Sub() failed = True
                           AddHandler comm.Completed, Sub() completed = True
                           comm.GetCaldarioDataV2()
                           ' The flags are read right after the call, so the outcome must already
                           ' be raised before GetCaldarioDataV2 returns.
                           Assert.True(failed)
                           Assert.False(completed)
                       End Sub)
            Finally
                device.Stop()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub PortTestSucceedsOnTheDeviceAndFailsOnANameThatIsNoDevice()
        Dim sPort As String = NewPort()
        Dim device As New CaldarioDevice.CaldarioDevice(Racks.WriteRackFile(), sPort)
        device.Start()
        Try
            Ui.Run(Sub()
                       Dim results As New List(Of String)
                       Dim comm As New CaldarioCommunication
                       AddHandler comm.TestSuccessful, Sub() results.Add("successful")
                       AddHandler comm.TestFailed, Sub() results.Add("failed")
                       AddHandler comm.CommError, Sub(sMessage As String) results.Add("error")
                       comm.TestCaldariocommV2(sPort)
                       ' A temp file exists but is no terminal, and COM9 is no file at all, so
                       ' both paths end in an error followed by a failure: 1 plus 2 plus 2 gives
                       ' five results.
                       comm.TestCaldariocommV2(IO.Path.GetTempFileName())
                       comm.TestCaldariocommV2("COM9")
                       Assert.Equal({"successful", "error", "failed", "error", "failed"}, results)
                   End Sub)
        Finally
            device.Stop()
        End Try
    End Sub
End Class
