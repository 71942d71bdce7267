''' <summary>
''' Checks two hand-offs to outside programs by reading what they write to a log. Setup's launch of
''' its installers must log two lines in order. The help button must pass the copied help file to
''' the viewer named by MONO_HELP_VIEWER.
''' </summary>
Public Class InstallerAndHelpTests

    <Fact>
    Public Sub SetupRunsRackInstallerWhichStartsTheDriverThenTheQuietDatabaseEngineInstaller()
        Dim sLog As String = IO.Path.GetTempFileName()
        ' The log path reaches the installers only through this environment variable, so it must
        ' be set before Setup.Main runs.
        Environment.SetEnvironmentVariable("CALDARIO_SETUP_LOG", sLog)
        Ui.Run(Sub()
                   Ui.Shown.Clear()
                   ' Setup.Main gets the test assembly's folder, where RackInstaller is built, as
                   ' its first argument and must return 0.
                   Assert.Equal(0, Setup.Main(New String() {IO.Path.GetDirectoryName(GetType(RackInstaller).Assembly.Location)}))
                   Assert.Equal({"The database drivers will now be installed in the background. Please allow up to 5 minutes before using the Caldario software."}, Ui.Shown)
               End Sub)
        Dim dStart As DateTime = DateTime.Now
        ' The installers keep running after Main returns, so the log is polled every 100 ms until
        ' both lines appear or 30 s pass; a slower run fails the assert below.
        While IO.File.ReadAllLines(sLog).Length < 2 AndAlso (DateTime.Now - dStart).TotalSeconds < 30
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal({"CP210xVCPInstaller", "AccessDatabaseEngine /quiet"}, IO.File.ReadAllLines(sLog))
    End Sub

    <Fact>
    Public Sub HelpHandsTheViewerTheCopiedHelpFile()
        Dim sViewer As String = IO.Path.GetTempFileName()
        ' WriteRecorder makes the temp file a shell script that logs its first argument, so the
        ' log holds the path the viewer was given.
        Dim sRecorded As String = Ui.WriteRecorder(sViewer)
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", sViewer)
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   main.btnHelp.PerformClick()
                   Dim sHelpFile As String = Ui.Recorded(sRecorded, 1).Single()
                   ' The viewer gets a forward-slash path under DBLocation, and the byte
                   ' comparison below shows start copied AppData's help file there unchanged.
                   Assert.Equal(Global.Caldario.My.MySettings.Default.DBLocation & "/caldario.chm", sHelpFile)
                   Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AppData", "caldario.chm")), IO.File.ReadAllBytes(sHelpFile))
                   main.Dispose()
               End Sub)
    End Sub
End Class
