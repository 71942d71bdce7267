Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test steps on one UI thread, as the program runs, and answers the modal windows that the
''' program opens: message boxes (Yes where offered, else OK; their text is kept in Shown), input
''' boxes (with InputText) and, through OnModal, the program's own dialogs.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Handled As New HashSet(Of Form)

    Public ReadOnly Shown As New List(Of String)
    Public InputText As String = ""
    Public OnModal As Action(Of Form)

    Public Sub Run(ByVal steps As Action)
        SyncLock Work
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf Pump)
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.IsBackground = True
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         steps()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The UI steps did not finish.")
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    Private Sub Pump()
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf AnswerModals
        timer.Start()
        For Each steps As Action In Work.GetConsumingEnumerable()
            steps()
        Next
    End Sub

    Private Sub AnswerModals(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            Try
                Dim buttons As List(Of Button) = f.Controls.OfType(Of Button).ToList()
                If f.GetType().Name = "MessageBoxForm" Then
                    Shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim yes As Button = buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes)
                    If yes Is Nothing Then yes = buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK)
                    yes.PerformClick()
                ElseIf f.GetType().Assembly Is GetType(Interaction).Assembly Then
                    f.Controls.OfType(Of TextBox).First().Text = InputText
                    buttons.First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
                ElseIf OnModal IsNot Nothing Then
                    OnModal(f)
                End If
            Finally
                Handled.Remove(f)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A new DBLocation in a temporary folder; the program's start copies its files there.
    ''' </summary>
    Public Function NewDBLocation() As String
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "caldario-test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Global.Caldario.My.MySettings.Default.DBLocation = sDir
        Global.Caldario.My.MySettings.Default.LastDB = ""
        Return sDir
    End Function
End Module
