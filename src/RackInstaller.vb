' Runs as an installer step picked up through RunInstaller(True). After the base install finishes,
' the AfterInstall handler shows a status form and starts the driver setup program found beside
' this assembly. It then waits until that program's Exited event sets a flag, or about 30 seconds
' pass. Next it starts the database engine setup with "/quiet" and does not wait for it to finish.
Imports System.Reflection
Imports System.ComponentModel
Imports System.Configuration.Install

<RunInstaller(True)> Public Class RackInstaller
    Inherits Installer
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary>
    ''' The Finally block makes sure the base class is disposed even if disposing the components
    ''' throws.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If

            End If

        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' WithEvents allows the Handles clause below. Exited only fires because EnableRaisingEvents is
    ''' set to True before Start.
    ''' </summary>
    Private WithEvents objDatabaseSetup As New System.Diagnostics.Process()
    Private WithEvents objDriverSetup As New System.Diagnostics.Process()
    Private nElapsedTime As Integer
    ''' <summary>
    ''' The Exited handler writes this flag and the wait loop in the AfterInstall handler reads it.
    ''' </summary>
    Private bDriverSetupExited As Boolean

    Public Event Exited As EventHandler

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)
    End Sub

    Private Sub RackInstaller_AfterInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.AfterInstall
        Dim sDatabaseSetup, sDriverSetup As String
        Dim i As Integer
        Dim sInstallFolder As String = Assembly.GetExecutingAssembly.Location()
        sDatabaseSetup = "AccessDatabaseEngine.exe"
        sDriverSetup = "drivers\CP210xVCPInstaller.exe"
        nElapsedTime = 0
        bDriverSetupExited = False
        ' Cut the assembly path back to its folder so both installers resolve beside it, e.g.
        ' "C:\Rack\Caldario.exe" becomes "C:\Rack".
        i = sInstallFolder.LastIndexOf(IO.Path.DirectorySeparatorChar)
        sInstallFolder = sInstallFolder.Substring(0, i)

        Try
            Dim objStatus As New fStatus()
            objStatus.SetStatus("Installing the communication drivers. Please wait...")
            objStatus.Show()
            ' DoEvents lets the status form paint before the blocking wait loop starts.
            System.Windows.Forms.Application.DoEvents()
            objDriverSetup.StartInfo.FileName = sInstallFolder & "\" & sDriverSetup
            objDriverSetup.StartInfo.Arguments = ""
            objDriverSetup.EnableRaisingEvents = True
            objDriverSetup.Start()

            ' Each pass adds 100 ms and sleeps 100 ms, so the loop gives up after 300 sleeps
            ' (about 30 s). The driver setup is left running if it has not exited by then.
            Do While bDriverSetupExited = False
                nElapsedTime += 100

                If nElapsedTime > 30000 Then
                    Exit Do
                End If

                Threading.Thread.Sleep(100)

            Loop
            objStatus.Dispose()
            objStatus = Nothing
            MsgBox("The database drivers will now be installed in the background. Please allow up to 5 minutes before using the Caldario software.")
            objDatabaseSetup.StartInfo.FileName = sInstallFolder & "\" & sDatabaseSetup
            ' The database setup runs without waiting, so the installer can finish while it is
            ' still working. The message box above warns about this.
            objDatabaseSetup.StartInfo.Arguments = "/quiet"
            objDatabaseSetup.EnableRaisingEvents = True
            objDatabaseSetup.Start()
        Catch ex As Exception
            ' Errors from starting either program are only shown to the user and are not rethrown,
            ' so the install step still completes.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Shell Exited Events "

    Private Sub objDriverSetup_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles objDriverSetup.Exited
        bDriverSetupExited = True
    End Sub

#End Region

End Class
