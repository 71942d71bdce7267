' Runs text SQL through a single OleDb connection, opened when the object is built, against the
' Access database file named by gsCurrentDB in the My.Settings.DBLocation folder. Callers
' construct an instance, run any number of queries or statements, then call Dispose to release the
' command, the dataset and the connection. Every method passes exceptions to handleError rather
' than throwing, so failures surface as fallback return values.
Imports System.Data.OleDb

Public Class clsDataAccess

#Region "Class Members"

    Private dbConn As OleDbConnection = Nothing
    Private dsData As DataSet = Nothing
    Private objCommand As OleDbCommand = Nothing

#End Region

#Region "Object Creation"
    Public Sub New()
        Try
            dbConn = New OleDbConnection()
            ' The workgroup file caldario.mdw must sit in the same folder as the database, since
            ' both paths are built from My.Settings.DBLocation plus a backslash.
            dbConn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.DBLocation & "\" & gsCurrentDB & ";Jet OLEDB:System Database=" & My.Settings.DBLocation & "\caldario.mdw; User ID = RackAdmin;Password=YOUR_PASSWORD"
            ' If opening fails, the instance keeps a closed connection, and later calls fail into
            ' their own handlers.
            dbConn.Open()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

#End Region

#Region "Public Methods"
    Public Sub Dispose()
        Try
            If Not objCommand Is Nothing Then
                Me.objCommand.Dispose()
                objCommand = Nothing
            End If
            If Not dsData Is Nothing Then
                dsData.Dispose()
                dsData = Nothing
            End If
            If Not dbConn Is Nothing Then
                dbConn.Close()
                dbConn.Dispose()
                ' Setting fields to Nothing makes a repeated Dispose call do nothing.
                dbConn = Nothing
            End If
        Catch ex As Exception

            handleError(ex)
        End Try
    End Sub


    Public Function ExecuteReturnDataset(ByVal sSQLStatement As String, ByVal sDSTableName As String) As DataSet
        Try
            ' Each call replaces dsData, so Dispose only releases the most recent DataSet.
            Me.dsData = New DataSet()
            objCommand = New OleDbCommand()
            objCommand.CommandText = sSQLStatement
            objCommand.CommandType = CommandType.Text
            objCommand.Connection = dbConn
            Me.dsData.Load(objCommand.ExecuteReader(), LoadOption.OverwriteChanges, sDSTableName)
            Return dsData

        Catch ex As Exception
            handleError(ex)
            ' On failure this returns the DataSet created above, empty or partly loaded.
            Return Me.dsData
        End Try
    End Function

    Public Function ExecuteStatement(ByVal sSQLStatement As String) As Integer
        Dim iRowsAffected As Integer = 0
        Try
            objCommand = New OleDbCommand()
            objCommand.CommandText = sSQLStatement
            objCommand.CommandType = CommandType.Text
            objCommand.Connection = dbConn
            iRowsAffected = objCommand.ExecuteNonQuery()
            objCommand.Dispose()
            objCommand = Nothing
            Return iRowsAffected
        Catch ex As Exception
            handleError(ex)
            ' A failure returns 0, the same value as a statement that affected no rows.
            Return 0
        End Try
    End Function

#End Region

End Class
