' Stand-in for System.Configuration.Install.Installer, whose Install in Mono raises no events, so
' that an installer's AfterInstall work never runs. Compiled into the program in place of the
' framework's type, with the members that RackInstaller uses: Install raises AfterInstall with the
' state it is given, as the framework's does once the files are in place.
Imports System.ComponentModel

Namespace Global.System.Configuration.Install

    Public Class Installer
        Inherits Component

        Public Event AfterInstall As InstallEventHandler

        Public Overridable Sub Install(ByVal stateSaver As IDictionary)
            If stateSaver Is Nothing Then Throw New ArgumentException("The saved state dictionary is null.", "stateSaver")
            RaiseEvent AfterInstall(Me, New InstallEventArgs(stateSaver))
        End Sub
    End Class
End Namespace
