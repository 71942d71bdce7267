Public Class fEditLists

    Dim dsSpecies As DataSet
    Dim dsCategory As DataSet
    Dim dsClassification As DataSet
    Dim cDataAccess As clsDataAccess
    ''' <summary>
    ''' Set True while a grid is being rebound, so the CellValueChanged handlers skip the change
    ''' events that rebinding raises. Without it, each reload would write the rows just read back to
    ''' the database.
    ''' </summary>
    Dim bFilling As Boolean


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        dgSpecies.Update()
        dgCategory.Update()
        dgClassification.Update()
        dsSpecies.Dispose()
        dsCategory.Dispose()
        dsClassification.Dispose()
        dsSpecies = Nothing
        dsCategory = Nothing
        dsClassification = Nothing
        ' The datasets are released before closing.
        Me.Close()
    End Sub


    Private Sub fEditLists_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Each fill loads its own list into its own dataset, so the three tabs are independent.
        FillSpecies()
        FillCategory()
        FillClassification()

    End Sub

    Private Sub FillSpecies()
        '================================================
        ' Purpose: To fill the Species tab (dgSpecies) of the 
        '          Edit Lists dialog
        ' Signature:  FillSpecies()
        '================================================
        Try
            bFilling = True
            cDataAccess = New clsDataAccess
            ' This grid uses the columns defined in the designer. With auto-generation on, binding
            ' would add a second set of columns beside them.
            dgSpecies.AutoGenerateColumns = False
            ' The select list must keep ID first and supply every field name mapped below.
            dsSpecies = cDataAccess.ExecuteReturnDataset("Select ID, Species,BTR,SCI,BandC from tblSpecies order by Species", "Species")
            ' Columns are mapped by position to the designer order id, Species, BTR, SCI, BandC,
            ' before binding, so that the grid fills them. Reordering the designer columns needs
            ' matching changes here.
            dgSpecies.Columns(0).Visible = False
            dgSpecies.Columns(0).DataPropertyName = "ID"
            dgSpecies.Columns(1).DataPropertyName = "Species"
            dgSpecies.Columns(2).DataPropertyName = "BTR"
            dgSpecies.Columns(3).DataPropertyName = "SCI"
            dgSpecies.Columns(4).DataPropertyName = "BandC"
            EndRowBeingAdded(dgSpecies)
            dgSpecies.DataSource = dsSpecies.Tables("Species")
            ' A new clsDataAccess is created for each operation and disposed right after it.
            cDataAccess.Dispose()
            cDataAccess = Nothing
            bFilling = False

        Catch ex As Exception
            bFilling = False
            handleError(ex)
        End Try
    End Sub

    Private Sub FillCategory()
        '================================================
        ' Purpose: To fill the Category tab (dgCategory) of the 
        '          Edit Lists dialog
        ' Signature:  FillCategory()
        '================================================
        Try
            bFilling = True
            cDataAccess = New clsDataAccess
            dsCategory = cDataAccess.ExecuteReturnDataset("Select ID, Category from tblCategory order by Category", "Category")
            EndRowBeingAdded(dgCategory)
            dgCategory.DataSource = dsCategory.Tables("Category")
            ' This grid generates its columns from the query, so column 0 is ID and column 1 is
            ' the name, in select order.
            dgCategory.Columns(0).Visible = False
            dgCategory.Columns(1).Width = 125
            cDataAccess.Dispose()
            cDataAccess = Nothing
            bFilling = False

        Catch ex As Exception
            bFilling = False
            handleError(ex)
        End Try
    End Sub
    Private Sub FillClassification()
        '================================================
        ' Purpose: To fill the Classification tab (dgClassification) of the 
        '          Edit Lists dialog
        ' Signature:  FillClassification()
        '================================================
        ' Fills the Classification DataGridView with records from Database
        Try
            bFilling = True
            cDataAccess = New clsDataAccess
            dsClassification = cDataAccess.ExecuteReturnDataset("Select ID, Classification from tblClassification order by Classification", "Classification")
            EndRowBeingAdded(dgClassification)
            dgClassification.DataSource = dsClassification.Tables("Classification")
            ' Column 0 is the generated ID column and column 1 the name, following the select
            ' order.
            dgClassification.Columns(0).Visible = False
            dgClassification.Columns(1).Width = 125
            cDataAccess.Dispose()
            cDataAccess = Nothing
            bFilling = False

        Catch ex As Exception
            bFilling = False
            handleError(ex)
        End Try

    End Sub

    Private Sub dgCategory_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCategory.CellContentClick
    End Sub

    Private Sub dgCategory_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCategory.CellEndEdit

    End Sub

    Private Sub dgCategory_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCategory.CellValueChanged
        '================================================
        ' Purpose: To receive users new input in dgCategory.  Stores
        ' the value to storage (tblCategory) if is != ""
        ' Signature:  dgCategory_CellValueChanged(version 2, sender, e)
        '================================================

        Try
            If Not bFilling Then
                Dim iResult As Integer

                cDataAccess = New clsDataAccess
                ' A blank ID cell marks a new grid row, which is inserted. Otherwise the record
                ' with that ID is updated. Mono reads the cells of a row being added as Nothing,
                ' and the typed name is read from the bound row, where the grid has put it.
                If Convert.ToString(dgCategory.Rows(e.RowIndex).Cells(0).Value) = "" Then
                    ' e.ColumnIndex is the edited cell. The only visible column here is the name
                    ' in column 1.
                    iResult = cDataAccess.ExecuteStatement("Insert into tblCategory (Category) values ('" & CType(dgCategory.Rows(e.RowIndex).DataBoundItem, DataRowView)(e.ColumnIndex).ToString.Replace("'", "''") & "')")
                Else
                    iResult = cDataAccess.ExecuteStatement("Update tblCategory set Category = '" & dgCategory.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Replace("'", "''") & "' where ID = " & Convert.ToInt32(dgCategory.Rows(e.RowIndex).Cells(0).Value.ToString))
                End If
                cDataAccess.Dispose()
                cDataAccess = Nothing
                ' A result of 0 means no record was written. The typed value stays in the grid
                ' without a reload.
                If iResult = 0 Then
                    MsgBox("The record could not be updated.", vbOKOnly + vbInformation, "Caldario")
                Else
                    ' The reload gives a newly inserted category its ID, so later edits to it run
                    ' as updates, not new inserts. It runs once the grid has finished with the
                    ' edit, as Mono's grid goes on with cells of the rows that a reload replaces.
                    ' A row being added still counts as the new row in Mono's grid, which fails
                    ' ending that edit itself, so it is also reloaded at once, which ends it.
                    If dgCategory.Rows(e.RowIndex).IsNewRow Then FillCategory()
                    BeginInvoke(New MethodInvoker(AddressOf FillCategory))
                End If
            End If
        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub

    Private Sub dgCategory_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgCategory.EditingControlShowing
        '================================================
        ' Purpose: To limit the entry length of cells to 40 in column 1 (Category)
        ' Signature:  dgCategory_EditingControlShowing(version 2, sender, e)
        '================================================

        If dgCategory.CurrentCell.ColumnIndex = 1 Then
            ' Only column 1 is handled. Its editing control is a TextBox, so the cast holds there.
            ' The 40-character cap applies while typing.
            Dim txtb As TextBox = CType(e.Control, TextBox)
            txtb.MaxLength = 40
        End If
    End Sub

    Private Sub dgCategory_UserDeletedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgCategory.UserDeletedRow
    End Sub

    Private Sub dgCategory_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgCategory.UserDeletingRow

        '================================================
        ' Purpose: To delete records from tblCategory as they 
        '          are deleted by the user
        ' Signature:  dgCategory_UserDeletingRow(version 1, sender, e)
        '================================================
        Dim iResult As Integer

        Try
            ' Declining, or a delete that removes no record, sets e.Cancel. The row then stays in
            ' the grid, matching the table.
            If MsgBox("Are you sure you want to delete the record?", vbYesNo, "Caldario") = vbYes Then
                cDataAccess = New clsDataAccess
                iResult = cDataAccess.ExecuteStatement("Delete from tblCategory where ID = " & Convert.ToInt32(e.Row.Cells(0).Value))
                cDataAccess.Dispose()
                If iResult = 0 Then
                    MsgBox("The record could not be deleted.", vbOKOnly + vbInformation, "Caldario")
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub dgSpecies_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSpecies.CellContentClick

    End Sub


    Private Sub dgSpecies_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSpecies.CellValueChanged
        ' =======================================================================
        '   Name: dgSpecies_CellValueChanged(version 2, sender, e)
        '   Purpose: To handle user input into the Species data grid view.  
        '            May cause updates to the database (tblSpecies) to occur
        '   Parameters: The sender object and event arguments,
        '               automatically passed in by the system
        '   Called by: System
        ' =======================================================================

        Dim iBandC, iBTR, iSCI, iResult As Integer
        Dim sSpecies As String


        Try

            If Not bFilling Then

                ' Go no further if error in entry process
                If CType(sender, DataGridView).CurrentRow Is Nothing Then
                    Exit Sub
                End If

                ' Writes only when the current row holds an edit that is not saved yet. Change events
                ' raised for other reasons are ignored. Mono clears the dirty flag once the cell is
                ' committed, so the bound row's own state, or its edit still open, tells there.
                If CType(sender, DataGridView).IsCurrentRowDirty Or CType(CType(sender, DataGridView).Rows(e.RowIndex).DataBoundItem, DataRowView).IsEdit Or CType(CType(sender, DataGridView).Rows(e.RowIndex).DataBoundItem, DataRowView).Row.RowState <> DataRowState.Unchanged Then

                    ' Mono reads every cell of a row being added as Nothing, so the values are read
                    ' from the bound row, where the grid has put them.
                    Dim values As DataRowView = CType(CType(sender, DataGridView).Rows(e.RowIndex).DataBoundItem, DataRowView)
                    sSpecies = values(1).ToString

                    ' translate the boolean cell values into numeric 1/0 for entry into
                    ' the tblSpecies table
                    If values(2).ToString = "" Then
                        iBTR = 0
                    ElseIf CType(values(2), Boolean) Then
                        iBTR = 1
                    Else
                        iBTR = 0
                    End If

                    If values(3).ToString = "" Then
                        iSCI = 0
                    ElseIf CType(values(3), Boolean) Then
                        iSCI = 1
                    Else
                        iSCI = 0
                    End If


                    If values(4).ToString = "" Then
                        iBandC = 0
                    ElseIf CType(values(4), Boolean) Then
                        iBandC = 1
                    Else
                        iBandC = 0
                    End If


                    ' Skip if blank
                    If values(1).ToString = "" Then
                        MsgBox("Please enter a species name first.")
                        dgSpecies.CancelEdit()
                        ' Rejecting changes drops the pending new row from the bound table before
                        ' it is reloaded.
                        dsSpecies.RejectChanges()
                        BeginInvoke(New MethodInvoker(AddressOf FillSpecies))
                        Exit Sub
                    End If
                    ' Ready to update.  If the ID (the unique ID from the dgSpecies) is blank,
                    ' then do an Insert.  Otherwise, do an Update
                    cDataAccess = New clsDataAccess
                    If Convert.ToString(dgSpecies.Rows(e.RowIndex).Cells(0).Value) = "" Then
                        ' Each single quote in the name is doubled so it stays inside the SQL
                        ' string literal. For example, Dall's sheep is sent as 'Dall''s sheep'.
                        iResult = cDataAccess.ExecuteStatement("Insert into tblSpecies (Species,BTR,SCI,BandC) values ('" & sSpecies.Replace("'", "''") & "'," & iBTR & ", " & iSCI & ", " & iBandC & ")")
                    Else
                        iResult = cDataAccess.ExecuteStatement("Update tblSpecies set Species = '" & sSpecies.Replace("'", "''") & "', BTR = " & iBTR & ", SCI = " & iSCI & ", BandC = " & iBandC & " where ID = " & Convert.ToInt32(dgSpecies.Rows(e.RowIndex).Cells(0).Value.ToString))
                    End If
                    cDataAccess.Dispose()
                    cDataAccess = Nothing
                    ' On a zero result the edit is undone in both the grid and the bound table, so
                    ' the grid does not show an unsaved value.
                    If iResult = 0 Then
                        dgSpecies.CancelEdit()
                        dsSpecies.RejectChanges()
                        MsgBox("The record could not be updated.", vbOKOnly + vbInformation, "Caldario")
                    Else
                        ' Reloading after a save puts the new database ID into column 0 of an
                        ' inserted row. Without it the ID cell stays blank, so the next edit on
                        ' that row would insert a second record instead of updating. It runs, and a
                        ' row being added is ended, as for categories.
                        If dgSpecies.Rows(e.RowIndex).IsNewRow Then FillSpecies()
                        BeginInvoke(New MethodInvoker(AddressOf FillSpecies))
                    End If
                End If
            End If
        Catch ex As Exception
            ' An error during the save also undoes the pending edit before it is reported, so the
            ' grid is left showing stored values.
            dgSpecies.CancelEdit()
            dsSpecies.RejectChanges()
            handleError(ex)
        End Try

    End Sub

    Private Sub dgSpecies_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgSpecies.EditingControlShowing
        '================================================
        ' Purpose: To limit the entry length of cells to 40 in column 1 (Species)
        ' Signature:  dgSpecies_EditingControlShowing(version 2, sender, e)
        '================================================

        If dgSpecies.CurrentCell.ColumnIndex = 1 Then
            ' Only the Species text column is capped at 40 characters. The check box columns are
            ' left alone.
            Dim txtb As TextBox = CType(e.Control, TextBox)
            txtb.MaxLength = 40
        End If
    End Sub

    Private Sub dgSpecies_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSpecies.RowLeave

    End Sub

    Private Sub dgSpecies_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgSpecies.RowsAdded
    End Sub

    Private Sub dgSpecies_RowStateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles dgSpecies.RowStateChanged

    End Sub

    Private Sub dgSpecies_RowValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSpecies.RowValidated

    End Sub

    Private Sub dgSpecies_UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgSpecies.UserAddedRow

    End Sub

    Private Sub dgSpecies_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgSpecies.UserDeletingRow
        ' ==================================================================
        '   Name: dgSpecies_UserDeletingRow
        '   Purpose: To delete records from tblSpecies as they 
        '            are deleted by the user
        '   Parameters: sender - System object indicator that the sub was
        '                        called automatically by the system
        ' ==================================================================

        Dim iResult As Integer

        Try
            If MsgBox("Are you sure you want to delete the record?", vbYesNo, "Caldario") = vbYes Then
                cDataAccess = New clsDataAccess
                ' The grid row is removed only after its tblSpecies record is deleted. If no
                ' record was removed, the row is kept.
                iResult = cDataAccess.ExecuteStatement("Delete from tblSpecies where ID = " & Convert.ToInt32(e.Row.Cells(0).Value))
                cDataAccess.Dispose()
                If iResult = 0 Then
                    MsgBox("The record could not be deleted.", vbOKOnly + vbInformation, "Caldario")
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub


    Private Sub dgClassification_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgClassification.CellValueChanged

        '================================================
        ' Purpose: To receive users new input in dgClassification.  Stores
        ' the value to storage (tblClassification) if is != ""
        ' Signature:  dgClassification_CellValueChanged(version 2, sender, e)
        '================================================

        Try
            If Not bFilling Then
                Dim iResult As Integer

                cDataAccess = New clsDataAccess

                If Convert.ToString(dgClassification.Rows(e.RowIndex).Cells(0).Value) = "" Then
                    iResult = cDataAccess.ExecuteStatement("Insert into tblClassification (Classification) values ('" & CType(dgClassification.Rows(e.RowIndex).DataBoundItem, DataRowView)(e.ColumnIndex).ToString.Replace("'", "''") & "')")
                Else
                    iResult = cDataAccess.ExecuteStatement("Update tblClassification set Classification = '" & dgClassification.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Replace("'", "''") & "' where ID = " & Convert.ToInt32(dgClassification.Rows(e.RowIndex).Cells(0).Value.ToString))
                End If
                cDataAccess.Dispose()
                cDataAccess = Nothing
                If iResult = 0 Then
                    MsgBox("The record could not be updated.", vbOKOnly + vbInformation, "Caldario")
                Else
                    ' The reload gives a newly inserted classification its ID, so later edits to
                    ' it run as updates, not new inserts. It runs, and a row being added is ended,
                    ' as for categories.
                    If dgClassification.Rows(e.RowIndex).IsNewRow Then FillClassification()
                    BeginInvoke(New MethodInvoker(AddressOf FillClassification))
                End If
            End If
        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub

    Private Sub dgClassification_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgClassification.EditingControlShowing
        '================================================
        ' Purpose: To limit the entry length of cells to 40 in column 1 (Classification)
        ' Signature:  dgClassification_EditingControlShowing(version 2, sender, e)
        '================================================
        If dgClassification.CurrentCell.ColumnIndex = 1 Then
            Dim txtb As TextBox = CType(e.Control, TextBox)
            txtb.MaxLength = 40
        End If

    End Sub

    Private Sub dgClassification_UserDeletingRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgClassification.UserDeletingRow

        '================================================
        ' Purpose: To delete records from tblClassification as they 
        '          are deleted by the user
        ' Signature:  dgClassification_UserDeletingRow(version 1, sender, e)
        '================================================
        Dim iResult As Integer

        Try
            If MsgBox("Are you sure you want to delete the record?", vbYesNo, "Caldario") = vbYes Then
                cDataAccess = New clsDataAccess
                ' The grid row is removed only when a tblClassification record was actually
                ' deleted.
                iResult = cDataAccess.ExecuteStatement("Delete from tblClassification where ID = " & Convert.ToInt32(e.Row.Cells(0).Value))
                cDataAccess.Dispose()
                If iResult = 0 Then
                    MsgBox("The record could not be deleted.", vbOKOnly + vbInformation, "Caldario")
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            handleError(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Under Mono a grid whose current cell is in its new row is adding a row there, and binding
    ''' it to a new list leaves it so: the last row of the new list then shows as the empty new row.
    ''' Binding it again under a new BindingContext with the current cell in the new row ends that
    ''' add first. Under .NET this binds the grid once more.
    ''' </summary>
    Private Sub EndRowBeingAdded(ByVal dg As DataGridView)
        If dg.NewRowIndex >= 0 AndAlso Not dg.IsCurrentCellInEditMode Then dg.CurrentCell = dg.Rows(dg.NewRowIndex).Cells(1)
        dg.BindingContext = New BindingContext
    End Sub

    ''' <summary>
    ''' Mono's grid removes the selected rows on Delete without raising UserDeletingRow, after
    ''' KeyDown whatever e.Handled says. Each selected row is taken out of the selection and put to
    ''' the grid's own UserDeletingRow handler here, and its bound row deleted unless that cancels
    ''' it; Handled keeps .NET's grid from asking a second time.
    ''' </summary>
    Private Sub dgList_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgSpecies.KeyDown, dgCategory.KeyDown, dgClassification.KeyDown
        Dim dg As DataGridView = CType(sender, DataGridView)
        If e.KeyCode <> Keys.Delete OrElse dg.IsCurrentCellInEditMode Then Exit Sub
        e.Handled = True
        For Each row As DataGridViewRow In dg.SelectedRows.Cast(Of DataGridViewRow).ToList()
            row.Selected = False
            If row.IsNewRow Then Continue For
            Dim args As New DataGridViewRowCancelEventArgs(row)
            If dg Is dgSpecies Then dgSpecies_UserDeletingRow(dg, args)
            If dg Is dgCategory Then dgCategory_UserDeletingRow(dg, args)
            If dg Is dgClassification Then dgClassification_UserDeletingRow(dg, args)
            If Not args.Cancel Then CType(row.DataBoundItem, DataRowView).Delete()
        Next
    End Sub

    ''' <summary>
    ''' Mono binds a grid again, with new columns, when its tab is first shown, so the ID column is
    ''' hidden and the name column widened after each binding as the fills do.
    ''' </summary>
    Private Sub dgList_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgCategory.DataBindingComplete, dgClassification.DataBindingComplete
        CType(sender, DataGridView).Columns(0).Visible = False
        CType(sender, DataGridView).Columns(1).Width = 125
    End Sub
End Class
