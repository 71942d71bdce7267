' Stand-in for System.Diagnostics.Process, compiled into the program so that it takes the place of
' Mono's (a type of the program's own sources wins). Mono 6.8's shell execute finds xdg-open but
' never starts it, so Process.Start of a web address, a mailto: link or a document throws. Here
' Start(String) hands the target to xdg-open (Debian's xdg-utils), a document's path with "\" made
' "/" as MONO_IOMAP maps it for managed file calls. The members that RackInstaller uses go on
' through Mono's own Process, reached through its assembly since this class now holds its name.
Namespace Global.System.Diagnostics

    Public Class Process
        Private ReadOnly m_Process As Object = Activator.CreateInstance(GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process"))

        Public Event Exited As EventHandler

        Public Sub New()
            m_Process.GetType().GetEvent("Exited").AddEventHandler(m_Process, New EventHandler(AddressOf OnExited))
        End Sub

        Public Shared Function Start(ByVal fileName As String) As Process
            If Not fileName.Contains("://") AndAlso Not fileName.StartsWith("mailto:") Then
                fileName = fileName.Replace("\", "/")
            End If
            Dim p As New Process()
            p.StartInfo.FileName = "xdg-open"
            p.StartInfo.Arguments = """" & fileName & """"
            p.StartInfo.UseShellExecute = False
            p.Start()
            Return p
        End Function

        Public ReadOnly Property StartInfo() As ProcessStartInfo
            Get
                Return m_Process.StartInfo
            End Get
        End Property

        Public Property EnableRaisingEvents() As Boolean
            Get
                Return m_Process.EnableRaisingEvents
            End Get
            Set(ByVal value As Boolean)
                m_Process.EnableRaisingEvents = value
            End Set
        End Property

        Public Function Start() As Boolean
            Return m_Process.Start()
        End Function

        Private Sub OnExited(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Exited(Me, e)
        End Sub
    End Class

End Namespace
