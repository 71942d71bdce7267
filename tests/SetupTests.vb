''' <summary>
''' Runs a serial device emulator on a named port, fed the rack file, and drives the setup dialog
''' three ways through OnModal. The port is chosen from the list, found by auto scan, and finally
''' the scan is cancelled part way. CommPort is cleared before each round, so the value checked
''' comes from that round alone.
''' </summary>
Public Class SetupTests

    <Fact>
    Public Sub SetupListsThePortsContinueSavesTheChosenOneAndAutoScanFindsTheDevice()
        Dim sPort As String = "/dev/ttyUSB7"
        Dim device As New CaldarioDevice.CaldarioDevice(Racks.WriteRackFile(), sPort, "SETUP01")
        device.Start()
        Try
            Ui.Run(Sub()
                       Dim main As frmMain = Ui.StartProgram()
                       Ui.OnModal = Sub(f As Form)
                                        Dim setupForm As fSetup = CType(f, fSetup)
                                        Assert.Contains(sPort, setupForm.lstPorts.Items.Cast(Of String))
                                        ' Selecting the port and pressing Continue saves it as
                                        ' CommPort.
                                        setupForm.lstPorts.SelectedItem = sPort
                                        setupForm.btnContinue.PerformClick()
                                    End Sub
                       Global.Caldario.My.MySettings.Default.CommPort = ""
                       Ui.Raise(main.btnSetup, "OnClick", EventArgs.Empty)
                       Assert.Equal(sPort, Global.Caldario.My.MySettings.Default.CommPort)

                       ' Auto scan probes the ports itself and reports the device with one
                       ' message.
                       Ui.OnModal = Sub(f As Form) CType(f, fSetup).btnAutoScan.PerformClick()
                       Global.Caldario.My.MySettings.Default.CommPort = ""
                       Ui.Raise(main.btnSetup, "OnClick", EventArgs.Empty)
                       Assert.Equal(sPort, Global.Caldario.My.MySettings.Default.CommPort)
                       Assert.Equal({"The Caldario was found on " & sPort & ". The setting has been saved."}, Ui.Shown)

                       ' Cancel while Auto Scan tests a port ends the scan and saves nothing.
                       Ui.OnModal = Sub(f As Form)
                                        ' BeginInvoke queues the Cancel click on the message loop,
                                        ' so it runs while the scan started on the next line is
                                        ' under way.
                                        f.BeginInvoke(New MethodInvoker(Sub() CType(f, fSetup).btnCancel.PerformClick()))
                                        CType(f, fSetup).btnAutoScan.PerformClick()
                                    End Sub
                       Global.Caldario.My.MySettings.Default.CommPort = ""
                       ' Shown is cleared so that the previous round's found message doesn't count
                       ' here.
                       Ui.Shown.Clear()
                       Ui.Raise(main.btnSetup, "OnClick", EventArgs.Empty)
                       Assert.Equal("", Global.Caldario.My.MySettings.Default.CommPort)
                       Assert.Empty(Ui.Shown)
                       main.Dispose()
                   End Sub)
        Finally
            ' The emulator is stopped in Finally so the port is freed even when an assert fails.
            device.Stop()
        End Try
    End Sub
End Class
