Imports System.Reflection
Imports System.ComponentModel
Imports System.Configuration.Install

''' <summary>
''' Found by the setup through RunInstaller(True). All the work happens in the AfterInstall
''' handler, once the files are in place.
''' </summary>
<RunInstaller(True)> Public Class RackInstaller
    Inherits Installer
    Private components As System.ComponentModel.IContainer = Nothing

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

    Private WithEvents myProcess1 As New System.Diagnostics.Process()
    Private WithEvents myProcess As New System.Diagnostics.Process()
    Private elapsedTime1 As Integer
    Private eventHandled1 As Boolean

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
        Dim myString1, myString2 As String
        Dim i As Integer
        Dim myString As String = Assembly.GetExecutingAssembly.Location()
        myString1 = "AccessDatabaseEngine.exe"
        myString2 = "drivers\CP210xVCPInstaller.exe"
        elapsedTime1 = 0
        eventHandled1 = False
        ' Cut the assembly path back to its folder so both installers resolve beside it, e.g.
        ' "C:\Rack\Caldario.exe" becomes "C:\Rack".
        i = myString.LastIndexOf(IO.Path.DirectorySeparatorChar)
        myString = myString.Substring(0, i)

        Try
            Dim myForm2 As New fStatus()
            myForm2.SetStatus("Installing the communication drivers. Please wait...")
            myForm2.Show()
            ' Lets the status form paint before this thread blocks in the wait loop.
            System.Windows.Forms.Application.DoEvents()
            myProcess.StartInfo.FileName = myString & "\" & myString2
            myProcess.StartInfo.Arguments = ""
            ' Without this, Exited is never raised and the loop always runs to its full
            ' timeout.
            myProcess.EnableRaisingEvents = True
            myProcess.Start()

            ' Counts sleep time only, 300 polls of 100 ms. After about 30 seconds the database
            ' step starts even if the driver setup is still open.
            Do While eventHandled1 = False
                elapsedTime1 += 100

                If elapsedTime1 > 30000 Then
                    Exit Do
                End If

                Threading.Thread.Sleep(100)

            Loop
            myForm2.Dispose()
            myForm2 = Nothing
            MsgBox("The database drivers will now be installed in the background. Please allow up to 5 minutes before using the Caldario software.")
            myProcess1.StartInfo.FileName = myString & "\" & myString1
            myProcess1.StartInfo.Arguments = "/quiet"
            myProcess1.EnableRaisingEvents = True
            ' Not waited on, so the handler returns while the database engine installs.
            myProcess1.Start()
        Catch ex As Exception
            ' Errors are shown but not rethrown.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " Shell Exited Events "

    Private Sub myProcess_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles myProcess.Exited
        eventHandled1 = True
    End Sub

#End Region

End Class
