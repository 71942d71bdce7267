Imports System.IO.Ports

''' <summary>
''' Setup window for choosing the serial port; the chosen port is stored in My.Settings.CommPort.
''' </summary>
Public Class fSetup
    Dim sPorts As String()
    Dim sPort As String
    Private WithEvents objRackComm As New CaldarioCommunication
    Dim bReturned As Boolean
    Dim bFound As Boolean

    Private Sub fSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.lblSettings.Text = "Current Settings: " & My.Settings.CommPort

            'read a list of current serial port names
            sPorts = System.IO.Ports.SerialPort.GetPortNames
            ' Auto Scan tests only the ports listed here, so with no ports the scan reports the
            ' device as not found.
            For Each sPort In sPorts
                Me.lstPorts.Items.Add(sPort)
            Next
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            'don't save port, close form
            objRackComm = Nothing
            Me.Close()
        Catch ex As Exception
            handleError(ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            If Me.lstPorts.SelectedItem Is Nothing Then
                MsgBox("You must select a COMM port from the list.", MsgBoxStyle.Information, "Caldario")
            Else
                'port selected, save to settings, then close form
                My.Settings.CommPort = Me.lstPorts.SelectedItem.ToString
                My.Settings.Save()
                objRackComm = Nothing
                Me.Close()
            End If
        Catch ex As Exception
            handleError(ex)
            Me.Close()
        End Try
    End Sub

    Private Sub btnAutoScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoScan.Click
        Try
            'loop through each COMM port and test to see if the caldario responds
            bFound = False

            For Each sPort In sPorts
                ' Reset before each port so an earlier port's answer does not end this wait.
                bReturned = False
                objRackComm.TestCaldariocommV2(sPort)
                ' Each test must end in one of the four events below, because this loop waits with
                ' no time limit. Cancel or Continue during the test releases objRackComm, and its
                ' events with it, which ends the scan.
                Do
                    Application.DoEvents()
                Loop Until bReturned = True Or objRackComm Is Nothing
                If objRackComm Is Nothing Then Exit Sub
                ' Leaving here keeps sPort on the port that answered, which is saved below.
                If bFound = True Then Exit For
            Next

            If bFound = True Then
                'set setting
                My.Settings.CommPort = sPort
                My.Settings.Save()
                Me.lblSettings.Text = "Current Settings: " & sPort
                MsgBox("The Caldario was found on " & sPort & ". The setting has been saved.", MsgBoxStyle.Information, "Caldario")
                'close object and form
                objRackComm = Nothing
                Me.Close()
            Else
                MsgBox("The caldario could not be located. Please make sure the device is connected and turned on by pressing on of the buttons on the device.", MsgBoxStyle.Information, "Caldario")
            End If

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A communication error counts as not found for the current port but still lets the scan
    ''' continue.
    ''' </summary>
    Private Sub objRackComm_CommError(ByVal sMessage As String) Handles objRackComm.CommError
        bReturned = True
        bFound = False
        handleError(sMessage)
    End Sub

    Private Sub objRackComm_CommunicationFailed() Handles objRackComm.CommunicationFailed
        bReturned = True
        bFound = False
    End Sub

    Private Sub objRackComm_TestFailed() Handles objRackComm.TestFailed
        bReturned = True
        bFound = False
    End Sub

    Private Sub objRackComm_TestSuccessful() Handles objRackComm.TestSuccessful
        bReturned = True
        bFound = True
    End Sub
End Class
