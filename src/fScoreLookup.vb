' Lists hunter harvest records from tblHunterInfo and filters them live as the user types in the
' name, date, weapon and location boxes. Each key-up calls SetRecordset, which rebuilds the SQL,
' reloads the shared dsList dataset and rebinds dgList. Continue or a double-click passes the
' hidden ID of exactly one selected row to cHunterInfo and closes the form if that succeeds.
' Delete removes every selected row by ID and then re-queries, and dsList is disposed when the
' form closes.
Option Explicit On

Imports System.Data

Public Class fScoreLookup

    ''' <summary>
    ''' Holds the dataset bound to dgList; each SetRecordset replaces it and FormClosing disposes
    ''' it.
    ''' </summary>
    Private dsList As DataSet
    Private Sub SetRecordset()
        Try
            Dim da As clsDataAccess
            da = New clsDataAccess
            Dim strSQL As String
            ' Only non-empty filters are added, joined with "and", so all blank boxes list every
            ' record; doubling single quotes turns ab'c into ab''c inside the SQL literal.
            Dim WhereStatement As String = ""
            If txtHunterName.Text <> "" Then
                ' Hunter name matches as a prefix (text%), while weapon and location below match
                ' anywhere in the field (%text%).
                WhereStatement = WhereStatement & " HunterName like '" & txtHunterName.Text.Replace("'", "''") & "%' "
            End If

            ' The blank mask text means no date was entered; a partly typed date fails IsDate and
            ' adds no filter until it is complete.
            If dDate.Text <> "__/__/____" Then
                If IsDate(dDate.Text) = True Then
                    If WhereStatement <> "" Then
                        WhereStatement = WhereStatement & " and "
                    End If
                    ' Invariant culture with a fixed MM/dd/yyyy pattern makes the # date literal
                    ' independent of regional settings, so day 5 of month 3 is always written
                    ' 03/05.
                    WhereStatement = WhereStatement & " HarvestDate = #" & CDate(dDate.Text).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# "
                End If
            End If

            If txtWeapon.Text <> "" Then
                If WhereStatement <> "" Then
                    WhereStatement = WhereStatement & " and "
                End If
                WhereStatement = WhereStatement & " MyWeapon like '%" & txtWeapon.Text.Replace("'", "''") & "%' "
            End If

            If txtLocation.Text <> "" Then
                If WhereStatement <> "" Then
                    WhereStatement = WhereStatement & " and "
                End If
                WhereStatement = WhereStatement & " HarvestLocation like '%" & txtLocation.Text.Replace("'", "''") & "%'"
            End If

            ' The WHERE keyword is prefixed only once at least one condition exists.
            If WhereStatement <> "" Then
                WhereStatement = " WHERE " & WhereStatement
            End If

            ' ID must stay the first column: it is hidden below, and Delete and
            ' SelectRecordAndContinue read Cells(0) as the record key.
            strSQL = "Select ID, [HunterName] as [Hunter Name], Species, HarvestDate as [Harvest Date], HarvestLocation as [Harvest Location], MyWeapon as [Weapon Used] from tblHunterInfo "
            strSQL = strSQL & WhereStatement
            strSQL = strSQL & " order by HunterName ASC, HarvestDate Desc "

            dsList = da.ExecuteReturnDataset(strSQL, "List")
            dgList.DataSource = dsList.Tables("List")


            ' Widths assume the six columns of this select, in this order.
            If dgList.ColumnCount > 0 Then
                dgList.Columns(0).Visible = False
                dgList.Columns(1).Width = "175"
                dgList.Columns(2).Width = "120"
                dgList.Columns(3).Width = "120"
                dgList.Columns(4).Width = "175"
                dgList.Columns(5).Width = "110"
            End If

        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    Private Sub fScoreLookup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' dsList is still Nothing if the form closes before any query has succeeded.
            If dsList Is Nothing Then Exit Sub
            dsList.Dispose()
            dsList = Nothing
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub txtWeapon_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWeapon.KeyUp
        ' Every key release re-runs the query, so the grid follows each keystroke in any filter
        ' box.
        SetRecordset()
    End Sub

    Private Sub txtLocation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocation.KeyUp
        SetRecordset()
    End Sub

    Private Sub dDate_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dDate.KeyUp
        SetRecordset()
    End Sub

    Private Sub txtHunterName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHunterName.KeyUp
        SetRecordset()
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        Try
            SelectRecordAndContinue()
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If dgList.SelectedRows.Count > 0 Then
                If MsgBox("Are you sure you want to remove the selected records?", vbYesNo, "Caldario") = vbYes Then
                    ' Each selected row's ID is deleted separately, and the reload afterwards
                    ' drops the removed rows from the grid.
                    For i = 0 To dgList.SelectedRows.Count - 1
                        cHunterInfo.DeleteRecord(dgList.SelectedRows(i).Cells(0).Value)
                    Next
                    SetRecordset()
                End If
            Else
                MsgBox("You must select at least one record from the listing.", MsgBoxStyle.Information, "Caldario")
            End If
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    Private Sub dgList_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellContentClick

    End Sub

    ''' <summary>
    ''' A double-click behaves like the Continue button.
    ''' </summary>
    Private Sub dgList_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgList.CellContentDoubleClick
        SelectRecordAndContinue()
    End Sub

    ''' <summary>
    ''' Only exactly one selected row is opened.
    ''' </summary>
    Private Sub SelectRecordAndContinue()
        Try
            ' With no selection or with several rows selected, a message explains why and the form
            ' stays open.
            If dgList.SelectedRows.Count > 0 Then
                If dgList.SelectedRows.Count = 1 Then
                    If cHunterInfo.RetrieveHunterRecord(dgList.SelectedRows(0).Cells(0).Value) Then
                        ' The form closes only when the retrieval reports success; on failure it
                        ' stays open with the selection unchanged.
                        Me.Close()
                    Else
                        MsgBox("Unable to retrieve the record.", MsgBoxStyle.Information, "Caldario")
                    End If
                Else
                    MsgBox("To view the record, only select one record from the listing.", MsgBoxStyle.Information, "Caldario")
                End If
            Else
                MsgBox("You must select a record from the listing to continue.", MsgBoxStyle.Information, "Caldario")
            End If
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    Private Sub fScoreLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor covers the first, unfiltered load; SetRecordset catches its own errors,
        ' so the cursor is reset afterwards.
        Me.Cursor = Cursors.WaitCursor
        SetRecordset()
        Me.Cursor = Cursors.Default
    End Sub
End Class
