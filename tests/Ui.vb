Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test steps on one UI thread, as the program runs, and answers the modal windows that the
''' program opens: message boxes (Reply where offered, else OK; their text is kept in Shown), input
''' boxes (with InputText) and, through OnModal, the program's own dialogs.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private ReadOnly Handled As New HashSet(Of Form)

    Public ReadOnly Shown As New List(Of String)
    Public InputText As String = ""
    Public Reply As String = "Yes"
    Public OnModal As Action(Of Form)
    Private ModalFailure As Exception
    Private XdgOpenLog As String
    Private ReadOnly ShownRaised As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)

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
                     Finally
                         OnModal = Nothing
                     End Try
                     If ModalFailure IsNot Nothing Then failure = ModalFailure
                     ModalFailure = Nothing
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(10)) Then Throw New TimeoutException("The UI steps did not finish.")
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

    ''' <summary>
    ''' Each modal window is answered from the message loop rather than inside the timer's tick, so
    ''' that the timer keeps ticking for a window that the answer opens in turn.
    ''' </summary>
    Private Sub AnswerModals(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A dialog is answered once it is shown, not while its Load is still running.
            If Not f.Visible OrElse Not f.Modal OrElse Handled.Contains(f) OrElse Not CBool(ShownRaised.GetValue(f)) Then Continue For
            Handled.Add(f)
            f.BeginInvoke(New Action(Of Form)(AddressOf Answer), f)
        Next
    End Sub

    Private Sub Answer(ByVal f As Form)
        Try
            Dim buttons As List(Of Button) = f.Controls.OfType(Of Button).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Shown.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim yes As Button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Reply)
                If yes Is Nothing Then yes = buttons.First(Function(b) b.Text.Replace("&", "") = "OK")
                yes.PerformClick()
            ElseIf f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox).Any() Then
                f.Controls.OfType(Of TextBox).First().Text = InputText
                buttons.First(Function(b) b.Text.Replace("&", "") = "OK").PerformClick()
            ElseIf OnModal IsNot Nothing Then
                OnModal(f)
            End If
        Catch ex As Exception
            ' A failed check inside a dialog closes it, so that the test ends and reports it.
            If ModalFailure Is Nothing Then ModalFailure = ex
            f.Close()
        Finally
            Handled.Remove(f)
        End Try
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

    ''' <summary>
    ''' Starts the program on a new DBLocation, as a first start there: the main window's Load copies
    ''' the AppData files and opens Caldario.mdb.
    ''' </summary>
    Public Function StartProgram() As frmMain
        NewDBLocation()
        Shown.Clear()
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Raises a control's event as a user's action does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal target As Control, ByVal sOnMethod As String, ByVal e As EventArgs)
        Dim m As MethodInfo = target.GetType().GetMethod(sOnMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing)
        m.Invoke(target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Runs a query on the current database through the program's clsDataAccess.
    ''' </summary>
    Public Function Query(ByVal sSql As String) As DataTable
        Dim da As New clsDataAccess
        Dim ds As DataSet = da.ExecuteReturnDataset(sSql, "Result")
        da.Dispose()
        Return ds.Tables("Result")
    End Function

    ''' <summary>
    ''' Writes a program that appends its first argument, one line a call, to the log it returns.
    ''' </summary>
    Public Function WriteRecorder(ByVal sProgram As String) As String
        Dim sLog As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sProgram, "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> '" & sLog & "'" & vbLf)
        Mono.Unix.Native.Syscall.chmod(sProgram, Mono.Unix.Native.FilePermissions.ACCESSPERMS)
        Return sLog
    End Function

    ''' <summary>
    ''' The log of a recorder named xdg-open, placed first on PATH at the first call and emptied at each.
    ''' </summary>
    Public Function NewXdgOpenLog() As String
        If XdgOpenLog Is Nothing Then
            Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "caldario-test-bin-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(sDir)
            XdgOpenLog = WriteRecorder(IO.Path.Combine(sDir, "xdg-open"))
            Environment.SetEnvironmentVariable("PATH", sDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        IO.File.WriteAllText(XdgOpenLog, "")
        Return XdgOpenLog
    End Function

    ''' <summary>
    ''' What a recorder has logged, once it holds the given number of lines or 10 s have passed.
    ''' </summary>
    Public Function Recorded(ByVal sLog As String, ByVal iLines As Integer) As String()
        Dim dStart As DateTime = DateTime.Now
        While IO.File.ReadAllLines(sLog).Length < iLines AndAlso (DateTime.Now - dStart).TotalSeconds < 10
            Threading.Thread.Sleep(100)
        End While
        Return IO.File.ReadAllLines(sLog)
    End Function

    Public Function WritePhoto(ByVal color As Drawing.Color) As String
        Dim sFile As String = IO.Path.GetTempFileName()
        Using bmp As New Drawing.Bitmap(40, 30)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(color)
            End Using
            bmp.Save(sFile, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return sFile
    End Function
End Module
