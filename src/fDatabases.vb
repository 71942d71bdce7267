''' <summary>
''' Lets the user manage the .mdb database files kept in the configured DBLocation folder: list
''' them, switch to one, delete one, or create a new one. Load shows the current database and fills
''' the list. Switch, delete and new each store a file name with its ".mdb" extension in the private
''' field behind SelectedDB, which the caller reads after the form closes. New databases are copies
''' of caldario.mdb with their data tables emptied, and the main "caldario" database cannot be
''' deleted.
''' </summary>
Public Class fDatabases

    Private sDB As String = ""
    ''' <summary>
    ''' Empty until switch, delete or new sets it, so an empty value means the form was closed
    ''' without choosing; otherwise it is a file name with its extension, such as "Ridge.mdb".
    ''' </summary>
    Public ReadOnly Property SelectedDB() As String
        Get
            Return sDB
        End Get
    End Property
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing keeps the form, and with it SelectedDB, available to the caller.
        Me.Close()
    End Sub

    Private Sub fDatabases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shows the name without its extension, so "Caldario.mdb" is displayed as "Caldario".
        lblCurrent.Text = "Current Database: " & gsCurrentDB.Replace(".mdb", "")

        FillList()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the list from every file in DBLocation whose name ends in ".mdb" in any
    ''' letter case, showing each without its extension; other files are skipped, and errors from
    ''' reading the folder go to handleError.
    ''' </summary>
    Private Sub FillList()
        Try
            lstDB.Items.Clear()

            Dim sFile As String

            For Each sFile In System.IO.Directory.GetFiles(My.MySettings.Default.DBLocation)
                If sFile.EndsWith(".mdb", StringComparison.OrdinalIgnoreCase) Then
                    lstDB.Items.Add(IO.Path.GetFileName(sFile).Replace(".mdb", ""))
                End If
            Next
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Both delete and switch need a selection; without one the user is told and nothing
            ' changes.
            If lstDB.SelectedItem Is Nothing Then
                MsgBox("You must select a database from the list in order to remove it.", vbOKOnly + vbInformation, "Caldario")
                Exit Sub
            End If

            Dim sDB As String

            sDB = lstDB.SelectedItem.ToString

            ' The comparison ignores case, so "CALDARIO" is refused as well.
            If sDB.ToLower = "caldario" Then
                MsgBox("You cannot delete the main database.", vbOKOnly + vbInformation, "Caldario")
                Exit Sub
            End If

            ' The file path is rebuilt from the list entry as DBLocation & "\" & name & ".mdb",
            ' the same form FillList stripped it from.
            If MsgBox("Are you sure you want to remove the database: " & sDB, vbYesNo, "Caldario") = MsgBoxResult.Yes Then
                ' remove database here 
                System.IO.File.Delete(My.MySettings.Default.DBLocation & "\" & sDB & ".mdb")

                ' File.Delete raises no error when the file is already gone, so the file is
                ' checked afterwards to confirm it was removed.
                If System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & sDB & ".mdb") Then
                    MsgBox("Unable to delete the database.", vbOKOnly + vbCritical, "Caldario")
                    Exit Sub
                End If

                ' After any successful delete, the selection falls back to the main database,
                ' which the caller then reads through SelectedDB.
                Me.sDB = "Caldario.mdb"

                lblCurrent.Text = "Current Database: " & Me.sDB.Replace(".mdb", "")

                ' Refreshes the list so the deleted entry disappears.
                FillList()
            End If
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        Try
            If lstDB.SelectedItem Is Nothing Then
                MsgBox("You must select a database from the list.", vbOKOnly + vbInformation, "Caldario")
                Exit Sub
            End If

            Dim sDB As String

            sDB = lstDB.SelectedItem.ToString

            ' Adds the extension back, so the entry "Ridge" becomes "Ridge.mdb".
            Me.sDB = sDB & ".mdb"

            lblCurrent.Text = "Current Database: " & Me.sDB.Replace(".mdb", "")

            ' Closes at once so the caller can read the new selection.
            Me.Close()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Dim FileName As String

            FileName = InputBox("Please enter the name for the new database.", "Caldario Database")

            ' InputBox returns an empty string both on Cancel and on an empty entry, so either
            ' case ends here.
            If FileName = "" Then
                Exit Sub
            End If

            ' Strips punctuation, path separators and spaces one character at a time, so "My
            ' Deer-Log!" becomes "MyDeerLog".
            FileName = FileName.Replace("!", "")
            FileName = FileName.Replace("@", "")
            FileName = FileName.Replace("#", "")
            FileName = FileName.Replace("$", "")
            FileName = FileName.Replace("%", "")
            FileName = FileName.Replace("^", "")
            FileName = FileName.Replace("&", "")
            FileName = FileName.Replace("*", "")
            FileName = FileName.Replace("(", "")
            FileName = FileName.Replace(")", "")
            FileName = FileName.Replace("-", "")
            FileName = FileName.Replace("_", "")
            FileName = FileName.Replace("=", "")
            FileName = FileName.Replace("+", "")
            FileName = FileName.Replace("{", "")
            FileName = FileName.Replace("}", "")
            FileName = FileName.Replace("|", "")
            FileName = FileName.Replace("[", "")
            FileName = FileName.Replace("]", "")
            FileName = FileName.Replace("\", "")
            FileName = FileName.Replace(";", "")
            FileName = FileName.Replace(":", "")
            FileName = FileName.Replace("""", "")
            FileName = FileName.Replace("'", "")
            FileName = FileName.Replace("<", "")
            FileName = FileName.Replace(">", "")
            FileName = FileName.Replace("?", "")
            FileName = FileName.Replace(",", "")
            FileName = FileName.Replace(".", "")
            FileName = FileName.Replace("/", "")
            FileName = FileName.Replace(" ", "")
            FileName = FileName.Replace("~", "")
            FileName = FileName.Replace("`", "")

            ' Input made only of stripped characters, such as "!!", ends up empty here.
            If FileName = "" Then
                MsgBox("After invalid characaters  have been removed from the filename, the filename is blank and cannot be created.", vbOKOnly + vbInformation, "Caldario")
                Exit Sub
            End If

            ' An existing database is never overwritten; the copy below would otherwise fail on an
            ' existing target.
            If System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & FileName & ".mdb") Then
                MsgBox("The file already exists and cannot be created.", vbOKOnly + vbInformation, "Caldario")
                Exit Sub
            End If

            ' The new database starts as a copy of caldario.mdb, so it has the same tables as the
            ' main one.
            System.IO.File.Copy(My.MySettings.Default.DBLocation & "\caldario.mdb", My.MySettings.Default.DBLocation & "\" & FileName & ".mdb")

            ' Only a file that was actually created becomes the selection and has its copied data
            ' cleared.
            If System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & FileName & ".mdb") Then
                Me.sDB = FileName & ".mdb"

                ' remove data from the new database: clsDataAccess opens gsCurrentDB, so it points
                ' there while the connection is made
                Dim sCurrentDB As String = gsCurrentDB
                gsCurrentDB = Me.sDB
                Dim DA As New clsDataAccess
                ' Restores the previous value right after the object is built, so other code still
                ' sees the old current database.
                gsCurrentDB = sCurrentDB

                ' Empties the rows copied from caldario.mdb so the new database starts with no
                ' data.
                DA.ExecuteStatement("Delete  from tblHunterInfo")
                DA.ExecuteStatement("Delete  from tblPhotos")
                DA.ExecuteStatement("Delete  from tblRackData")
                DA.ExecuteStatement("Delete from tblLastPhoto")
                ' Reseeds tblLastPhoto with a single row whose LastPhotoID is 1.
                DA.ExecuteStatement("Insert into tblLastPhoto (LastPhotoID) values (1)")

                MsgBox("The database has been created and is ready for use.", vbOKOnly + vbInformation, "Caldario")

                DA.Dispose()
                DA = Nothing

                ' Returns to the caller with SelectedDB naming the new file.
                Me.Close()
            Else
                MsgBox("The file could not be created.", vbOKOnly + vbInformation, "Caldario")
            End If

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

End Class
