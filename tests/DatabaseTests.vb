''' <summary>
''' Drives Caldario's forms through whole user tasks against its Access database, then checks the
''' forms and, through Ui.Query, the tables behind them. Each test runs its body inside Ui.Run,
''' begins with Ui.StartProgram and disposes the main form when done. Hunter records are saved
''' through the global cHunterInfo and then found, reopened or deleted through the lookup, the
''' database list and the list editor. Values such as Ui.Reply, Ui.InputText and Ui.OnModal are set
''' before the click that needs them. Where messages matter, the test compares Ui.Shown with the
''' exact texts expected, in order.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' The hunter entry's save of a whitetail record for Jane Smith, with one photo.
    ''' </summary>
    Private Shared Sub SaveSmithRecord()
        ' A new HunterInfo is assigned to the global, so nothing from an earlier record is carried
        ' into this save.
        cHunterInfo = New HunterInfo
        cHunterInfo.objRackData = Racks.Whitetail()
        cHunterInfo.HunterName = "Jane Smith"
        cHunterInfo.HDate = "10/05/2026"
        cHunterInfo.Species = "Whitetail Deer"
        cHunterInfo.Weapon = "Rifle"
        cHunterInfo.HarvestLocation = "Pine Ridge"
        cHunterInfo.Category = "Adult"
        cHunterInfo.Classification = "Hunter Harvest"
        cHunterInfo.Story = "It's a first buck."
        cHunterInfo.AddPhoto(Ui.WritePhoto(Drawing.Color.Green))
        cHunterInfo.SaveInformation()
    End Sub

    Private Shared Function Lookup(ByVal sName As String, ByVal sDate As String) As fScoreLookup
        Dim lookupForm As New fScoreLookup
        lookupForm.Show()
        lookupForm.txtHunterName.Text = sName
        lookupForm.dDate.Text = sDate
        ' The list is filled from the name box's key-up handler, so the test raises it after
        ' setting both filters. The name needs only a prefix: "Jan" is enough to match the saved
        ' name.
        Ui.Raise(lookupForm.txtHunterName, "OnKeyUp", New KeyEventArgs(Keys.H))
        Return lookupForm
    End Function

    <Fact>
    Public Sub SavedRecordIsFoundOpenedWithItsRackAndDeletedWithItsPhotos()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   SaveSmithRecord()
                   ' The photo path is kept before the lookup, so it can be compared after the
                   ' reopen and checked for deletion at the end.
                   Dim sPhoto As String = CStr(cHunterInfo.GetCertPhoto)

                   Dim lookupForm As fScoreLookup = Lookup("Jan", "10/05/2026")
                   Assert.Equal(1, lookupForm.dgList.Rows.Count)
                   ' The same name with the next day finds nothing, so the date narrows the search
                   ' as well as the name.
                   Assert.Equal(0, Lookup("Jan", "10/06/2026").dgList.Rows.Count)
                   lookupForm.dgList.Rows(0).Selected = True
                   lookupForm.cmdContinue.PerformClick()

                   Assert.Equal("Jane Smith", cHunterInfo.HunterName)
                   ' Both sides are compared as dates, so the test does not depend on how the
                   ' reopened date text is formatted.
                   Assert.Equal(New Date(2026, 10, 5), CDate(cHunterInfo.HDate))
                   Assert.Equal("Pine Ridge", cHunterInfo.HarvestLocation)
                   Assert.Equal("Hunter Harvest", cHunterInfo.Classification)
                   Assert.Equal("It's a first buck.", cHunterInfo.Story)
                   Assert.Equal(sPhoto, cHunterInfo.GetCertPhoto)
                   Assert.Equal(23.0, cHunterInfo.objRackData.GetItem(RackItemType.Beam, 0, RackSide.Right))
                   Assert.Equal(3.0, cHunterInfo.objRackData.GetItem(RackItemType.NonTypicalTine, 1, RackSide.Left))
                   Assert.Equal(118.0, cHunterInfo.objRackData.Get_BTR())
                   Assert.Equal(127.5, cHunterInfo.objRackData.Get_BC_NetTypical())
                   ' The table's own column is checked as well as the reopened object, so the 118
                   ' is known to have been stored and not just recomputed on load.
                   Assert.Equal(118.0, CDbl(Ui.Query("Select BTR from tblHunterInfo").Rows(0)(0)))

                   lookupForm = Lookup("Jan", "10/05/2026")
                   lookupForm.dgList.Rows(0).Selected = True
                   ' One delete is expected to remove the hunter row, its photo file, and every
                   ' row in tblPhotos and tblRackData, since this record is the only one saved.
                   lookupForm.cmdDelete.PerformClick()
                   Assert.Equal(0, lookupForm.dgList.Rows.Count)
                   Assert.False(IO.File.Exists(sPhoto))
                   Assert.Equal(0, Ui.Query("Select * from tblPhotos").Rows.Count)
                   Assert.Equal(0, Ui.Query("Select * from tblRackData").Rows.Count)
                   ' The removal question must be the only message of the whole run, so neither
                   ' the save nor the reopen may show one.
                   Assert.Equal({"Are you sure you want to remove the selected records?"}, Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub RecordSavedInACommaCultureWithoutAHarvestDateReopensScoredForItsSpecies()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   ' de-DE writes 136.5 as "136,5", so a half value shows whether a number keeps
                   ' its fraction through a save made in a comma culture.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   Try
                       Racks.SaveRecord("Hans Muller", "Moose", 0)
                       cHunterInfo.HDate = ""
                       cHunterInfo.SaveInformation()
                   Finally
                       ' The culture is restored in Finally, so a failing save cannot leave the
                       ' thread in de-DE for the checks below or for later tests.
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   Assert.Equal(136.5, CDbl(Ui.Query("Select BTRS from tblHunterInfo").Rows(0)(0)))
                   Assert.Equal(18.5, CDbl(Ui.Query("Select RackValue from tblRackData where RackItem = 5").Rows(0)(0)))

                   cHunterInfo = New HunterInfo
                   ' A fresh object loads the record by the ID read from the table, so nothing is
                   ' reused from the saved object.
                   Assert.True(cHunterInfo.RetrieveHunterRecord(CInt(Ui.Query("Select ID from tblHunterInfo").Rows(0)(0))))
                   Assert.Equal("", cHunterInfo.HDate)
                   ' A moose adds its 3 typical and 1 non-typical points to B & C.
                   Assert.Equal(137.5, cHunterInfo.objRackData.Get_BC_GrossTypical())
                   ' Neither the save without a date nor the reopen may show a message.
                   Assert.Empty(Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub NewDatabaseStartsEmptyAndExitRemembersTheOneSwitchedTo()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   SaveSmithRecord()
                   Ui.InputText = "Fall Hunt 2.0"
                   Ui.OnModal = Sub(f As Form)
                                    Dim dbForm As fDatabases = CType(f, fDatabases)
                                    ' The new database is created from inside the modal database
                                    ' form, while the name comes from Ui.InputText.
                                    dbForm.btnNew.PerformClick()
                                End Sub
                   main.btnDatabases.PerformClick()
                   ' "Fall Hunt 2.0" becomes "FallHunt20": the space and the dot are dropped and
                   ' .mdb is added.
                   Assert.Equal("FallHunt20.mdb", gsCurrentDB)
                   Assert.Equal("Current Database: FallHunt20", main.lblCurrent.Text)
                   Assert.Equal(0, Ui.Query("Select * from tblHunterInfo").Rows.Count)
                   ' The new database begins with no hunters and a photo counter of 1.
                   Assert.Equal(1L, Ui.Query("Select LastPhotoID from tblLastPhoto").Rows(0)(0))
                   ' Queries follow gsCurrentDB, so switching it back shows the earlier record
                   ' still in the main database. Setting it to FallHunt20 again leaves that
                   ' database current for Exit.
                   gsCurrentDB = "Caldario.mdb"
                   Assert.Equal(1, Ui.Query("Select * from tblHunterInfo").Rows.Count)
                   gsCurrentDB = "FallHunt20.mdb"

                   main.btnExit.PerformClick()
                   ' The message loop takes Exit's quit message here, as the program's own loop would.
                   Application.DoEvents()
                   ' A second main form reads the database Exit remembered, so its label must name
                   ' FallHunt20 rather than the main database.
                   Dim nextStart As New frmMain
                   nextStart.Show()
                   Assert.Equal("Current Database: FallHunt20", nextStart.lblCurrent.Text)
                   nextStart.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub RenamingACategoryAndASpeciesInEditListsReachesTheirTables()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim lists As New fEditLists
                   lists.Show()
                   Dim row As DataGridViewRow = lists.dgCategory.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Youth")
                   ' Setting the cell value directly is enough; the table is queried on the next
                   ' line with no message-loop step.
                   row.Cells(1).Value = "Junior"
                   ' Sorted, the three categories show that Youth was replaced rather than a
                   ' Junior row being added.
                   Assert.Equal({"Adult", "Junior", "Senior"}, Ui.Query("Select Category from tblCategory order by Category").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))

                   lists.dgSpecies.CurrentCell = lists.dgSpecies.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Elk").Cells(1)
                   lists.dgSpecies.BeginEdit(True)
                   lists.dgSpecies.EditingControl.Text = "Elk Wapiti"
                   ' Enter, as the editing box hands it to the grid: the edit ends as the grid moves down.
                   GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lists.dgSpecies, New Object() {Keys.Enter})
                   Dim elk As DataRow = Ui.Query("Select Species, BTR, SCI, BandC from tblSpecies where ID = 4").Rows(0)
                   ' The flags are checked with the name, so the rename must leave BTR, SCI and
                   ' BandC of row 4 at False, True, True.
                   Assert.Equal({"Elk Wapiti", False, True, True}, elk.ItemArray)
                   ' The grids reload once the message loop runs.
                   Application.DoEvents()
                   lists.Dispose()
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub EditListsAddsATypedEntryToEachListAndDeletesOnlyAConfirmedOne()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim lists As New fEditLists
                   lists.Show()
                   Dim tabs As New Dictionary(Of TabPage, String()) From {
                       {lists.tbSpecies, {"Species", "Caribou", "7"}},
                       {lists.tbCategory, {"Category", "Junior", "4"}},
                       {lists.tbClassification, {"Classification", "Found Dead", "4"}}}
                   For Each tab As TabPage In tabs.Keys
                       Dim sColumn As String = tabs(tab)(0)
                       ' For the species tab this builds "Select ID, Species from tblSpecies order
                       ' by Species"; each list's table is "tbl" plus its column name.
                       Dim sSql As String = "Select ID, " & sColumn & " from tbl" & sColumn & " order by " & sColumn
                       ' Single requires exactly one grid on each tab.
                       Dim dg As DataGridView = tab.Controls.OfType(Of DataGridView).Single()
                       ' The placeholder new row is skipped, and column 1 holds the entry text,
                       ' since column 0 is the hidden ID.
                       Dim shown As Func(Of IEnumerable(Of String)) = Function() dg.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value))
                       lists.tbSections.SelectedTab = tab
                       ' The message loop runs so the selected tab's grid is loaded before its
                       ' columns are checked.
                       Application.DoEvents()
                       Assert.False(dg.Columns(0).Visible)

                       ' Typed into the new row, as the grid raises it on Enter; the reload follows in the message loop.
                       dg.CurrentCell = dg.Rows(dg.NewRowIndex).Cells(1)
                       dg.BeginEdit(True)
                       dg.EditingControl.Text = tabs(tab)(1)
                       dg.EndEdit()
                       Application.DoEvents()
                       ' The expected IDs 7, 4 and 4 are those the new entry receives in each
                       ' seeded table; ToString compares them as text.
                       Assert.Equal(tabs(tab)(2), Ui.Query(sSql).Rows.Cast(Of DataRow).Single(Function(r) CStr(r(1)) = tabs(tab)(1))(0).ToString)
                       Assert.Equal(Ui.Query(sSql).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))), shown())
                       ' The ID column must stay hidden after the grid reloads.
                       Assert.False(dg.Columns(0).Visible)

                       For Each sReply As String In New String() {"No", "Yes"}
                           Ui.Reply = sReply
                           dg.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = tabs(tab)(1)).Selected = True
                           Ui.Raise(dg, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                           ' Reply goes back to Yes after each key, so only the raised Delete sees
                           ' the No.
                           Ui.Reply = "Yes"
                           ' The entry must still be in the table exactly when the reply was No.
                           Assert.Equal(sReply = "No", Ui.Query(sSql).Rows.Cast(Of DataRow).Any(Function(r) CStr(r(1)) = tabs(tab)(1)))
                           Assert.Equal(Ui.Query(sSql).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))), shown())
                       Next
                   Next
                   ' Three tabs times two replies give six confirmations, so the question is asked
                   ' even when it is answered No.
                   Assert.Equal(Enumerable.Repeat("Are you sure you want to delete the record?", 6), Ui.Shown)
                   lists.Dispose()
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub DatabasesDeletesAnotherDatabaseButNeverTheMainOne()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim sDBLocation As String = Global.Caldario.My.MySettings.Default.DBLocation
                   ' A copy of the main database gives the form a second entry that may be
                   ' deleted.
                   IO.File.Copy(sDBLocation & "\caldario.mdb", sDBLocation & "\Spring.mdb")
                   Dim dbForm As New fDatabases
                   dbForm.Show()
                   ' Sorting makes the check independent of the order in which the form lists the
                   ' files. The names appear without .mdb.
                   Assert.Equal({"caldario", "Spring"}, dbForm.lstDB.Items.Cast(Of String).OrderBy(Function(n) n))
                   dbForm.lstDB.SelectedItem = "caldario"
                   dbForm.btnDelete.PerformClick()
                   dbForm.lstDB.SelectedItem = "Spring"
                   dbForm.btnDelete.PerformClick()
                   Assert.True(IO.File.Exists(sDBLocation & "\caldario.mdb"))
                   Assert.False(IO.File.Exists(sDBLocation & "\Spring.mdb"))
                   Assert.Equal({"caldario"}, dbForm.lstDB.Items.Cast(Of String))
                   ' The main database is refused with a message and no question; Spring is
                   ' deleted only after its removal question.
                   Assert.Equal({"You cannot delete the main database.", "Are you sure you want to remove the database: Spring"}, Ui.Shown)
                   dbForm.Close()
                   main.Dispose()
               End Sub)
    End Sub
End Class
