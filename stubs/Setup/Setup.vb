' Stand-in for the Windows setup of Caldario and for the two installers it ships: the CP210x
' driver installer (drivers\CP210xVCPInstaller.exe) and the Access database engine installer
' (AccessDatabaseEngine.exe). Run as Setup.exe with Caldario's folder, it puts the two installers
' in place there (this program under their names) and then runs Caldario's installers, the
' classes marked RunInstaller(True), as the setup does after copying the files. Run under an
' installer's name, it installs nothing, since the CP210x and OLE DB stand-ins need no driver or
' engine: it reports its name and arguments, and appends them to the file named by
' CALDARIO_SETUP_LOG when that is set.
Imports System.ComponentModel
Imports System.Reflection

Public Module Setup

    Public Function Main(ByVal args As String()) As Integer
        Dim sSelf As String = Assembly.GetExecutingAssembly().Location
        Dim sName As String = IO.Path.GetFileNameWithoutExtension(sSelf)
        If sName <> "Setup" Then
            Dim sLine As String = sName & " " & String.Join(" ", args)
            Console.WriteLine(sLine.Trim() & ": stand-in installer, nothing to install")
            Dim sLog As String = Environment.GetEnvironmentVariable("CALDARIO_SETUP_LOG")
            If sLog <> "" Then IO.File.AppendAllText(sLog, sLine.Trim() & vbLf)
            Return 0
        End If

        Dim sDir As String = If(args.Length > 0, args(0), IO.Path.GetDirectoryName(sSelf))
        IO.Directory.CreateDirectory(IO.Path.Combine(sDir, "drivers"))
        IO.File.Copy(sSelf, IO.Path.Combine(sDir, "drivers", "CP210xVCPInstaller.exe"), True)
        IO.File.Copy(sSelf, IO.Path.Combine(sDir, "AccessDatabaseEngine.exe"), True)

        Dim program As Assembly = Assembly.LoadFrom(IO.Path.Combine(sDir, "Caldario.exe"))
        For Each t As Type In program.GetTypes()
            Dim marks As Object() = t.GetCustomAttributes(GetType(RunInstallerAttribute), False)
            If marks.Length > 0 AndAlso CType(marks(0), RunInstallerAttribute).RunInstaller Then
                Dim installer As Object = Activator.CreateInstance(t)
                installer.Install(New Hashtable)
            End If
        Next
        Return 0
    End Function
End Module
