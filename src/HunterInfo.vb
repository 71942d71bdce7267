' Holds one harvest record in memory (hunter, date, species, location, weapon, story, category,
' classification, a collection of photo entries and a RackData of measurements) and moves it to
' and from tblHunterInfo, tblPhotos and tblRackData through clsDataAccess. RetrieveHunterRecord
' clears the object and then reloads all three tables for one ID. SaveInformation writes the
' header row first and then replaces the photo and rack rows keyed by that ID. nDBRecordID is the
' shared link: while it is -1 the record is not stored, so the next save inserts instead of
' updating. Photo files are copied into the Images folder under DBLocation by AddPhoto, named from
' a counter kept in tblLastPhoto, and are stored in the database without that folder prefix.
Option Explicit On
Public Class HunterInfo

    Private sCategory As String = ""
    Private sName As String = ""
    Private sDate As String = ""
    Private sSpecies As String = ""
    Private sHarvestLocation As String = ""
    Private sWeapon As String = ""
    Private sStory As String = ""
    ''' <summary>
    ''' HPicture entries carrying full paths under DBLocation\Images; the folder prefix is added on
    ''' load and stripped again on save.
    ''' </summary>
    Private Pictures As New Collection
    ''' <summary>
    ''' ClearMe replaces this with a new RackData, so a reference a caller took before a retrieve no
    ''' longer sees the loaded measurements.
    ''' </summary>
    Public objRackData As New RackData
    ''' <summary>
    ''' Only fcnGetNextPhotoID uses this field; the other methods declare local clsDataAccess
    ''' variables that hide it.
    ''' </summary>
    Private cDataAccess As clsDataAccess
    ''' <summary>
    ''' -1 means no stored row; SaveInformation picks Insert or Update by it, and DeleteRecord
    ''' compares it to decide whether to clear this object.
    ''' </summary>
    Private nDBRecordID As Integer = -1
    ''' <summary>
    ''' Set true when a row is loaded or a save is attempted, and reset by ClearMe.
    ''' </summary>
    Private bHasData As Boolean = False
    Private sClassification As String = ""

    ''' <summary>
    ''' The loop has no early exit, so if several pictures are flagged the last flagged path wins;
    ''' the result is "" when none is flagged.
    ''' </summary>
    Public ReadOnly Property GetCertPhoto
        Get
            Dim sRet As String = ""
            Dim oPic As HPicture
            For Each oPic In Pictures
                If oPic.IsSelected = True Then
                    sRet = oPic.PicPath
                End If
            Next
            GetCertPhoto = sRet
        End Get
    End Property

    Public ReadOnly Property HasData
        Get
            Return bHasData
        End Get
    End Property

    ''' <summary>
    ''' The header row is deleted first, and the rack rows, image files and photo rows go only when
    ''' that delete removed a row, so an unknown ID leaves everything untouched. Failures are passed
    ''' to handleError and not rethrown.
    ''' </summary>
    Public Sub DeleteRecord(ByVal nHunterInfoID As Integer)
        Try
            Dim cDataAccess As clsDataAccess
            Dim dsData As New DataSet

            Dim i As Integer

            cDataAccess = New clsDataAccess
            If cDataAccess.ExecuteStatement("Delete from tblHunterInfo where ID = " & nHunterInfoID) > 0 Then
                cDataAccess.ExecuteStatement("Delete from tblRackdata where HunterInfoID = " & nHunterInfoID)

                ' File names are read before the tblPhotos rows are deleted below, because those
                ' rows are the only place the names are kept.
                dsData = cDataAccess.ExecuteReturnDataset("Select * from tblPhotos where HunterInfoID = " & nHunterInfoID, "Photos")
                If dsData.Tables.Count > 0 Then
                    For i = 0 To dsData.Tables("Photos").Rows.Count - 1
                        ' A blank name is skipped so that the bare Images folder path is never
                        ' passed to the file calls.
                        If dsData.Tables("photos").Rows(i).Item("Photo").ToString <> "" Then
                            If IO.File.Exists(My.Settings.DBLocation & "\Images\" & dsData.Tables("photos").Rows(i).Item("Photo").ToString) = True Then IO.File.Delete(My.Settings.DBLocation & "\Images\" & dsData.Tables("photos").Rows(i).Item("Photo").ToString)
                        End If
                    Next
                End If
                dsData.Dispose()
                dsData = Nothing


                cDataAccess.ExecuteStatement("Delete from tblPhotos where HunterInfoID = " & nHunterInfoID)
                ' This object is cleared only when the deleted record is the one it holds.
                If nDBRecordID = nHunterInfoID Then ClearMe()
            End If

            cDataAccess.Dispose()
            cDataAccess = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' ClearMe runs first so no field from a previously loaded record survives. The header, photos
    ''' and rack rows are then loaded in that order. The result is True when a row is found and
    ''' False when none is found or an error occurs. For example, with CertPic "x_12" and photo rows
    ''' "x_12" and "x_13", two HPicture entries are built and only the first is selected.
    ''' </summary>
    Public Function RetrieveHunterRecord(ByVal nHunterInfoID As Integer)
        Try
            Dim cDataAccess As New clsDataAccess
            Dim dsData As DataSet
            Dim objPic As HPicture
            Dim i As Integer
            Dim sCertImage As String = ""

            ClearMe()
            dsData = cDataAccess.ExecuteReturnDataset("Select ID,HunterName,HarvestDate,HarvestLocation,Species,Category, MyWeapon,CertPic,MyStory,Classification from tblHunterInfo where ID = " & nHunterInfoID, "Data")
            If dsData.Tables.Count > 0 Then
                If dsData.Tables("Data").Rows.Count > 0 Then
                    bHasData = True
                    ' Item indexes follow the order of the Select list, ID at 0 through
                    ' Classification at 9, so any change to that list must be matched here.
                    nDBRecordID = CInt(dsData.Tables("Data").Rows(0).Item(0))
                    sName = CStr(dsData.Tables("Data").Rows(0).Item(1))
                    ' A blank or invalid harvest date was saved as NULL and reads back as "".
                    If Not IsDBNull(dsData.Tables("Data").Rows(0).Item(2)) Then sDate = CStr(dsData.Tables("Data").Rows(0).Item(2))
                    sHarvestLocation = CStr(dsData.Tables("Data").Rows(0).Item(3))
                    ' Through the property, so that the rack is scored for this species.
                    Species = CStr(dsData.Tables("Data").Rows(0).Item(4))
                    sCategory = CStr(dsData.Tables("Data").Rows(0).Item(5))
                    sWeapon = CStr(dsData.Tables("Data").Rows(0).Item(6))
                    ' CertPic is kept only in a local and is used below to mark the matching photo
                    ' as selected.
                    sCertImage = CStr(dsData.Tables("Data").Rows(0).Item(7))
                    sStory = CStr(dsData.Tables("Data").Rows(0).Item(8))
                    sClassification = CStr(dsData.Tables("Data").Rows(0).Item(9))
                End If
            End If
            dsData.Dispose()
            dsData = Nothing

            ' nDBRecordID is still the -1 set by ClearMe when no row came back, which sends
            ' control to the False branch.
            If nDBRecordID <> -1 Then
                RetrieveHunterRecord = True
                cDataAccess.Dispose()
                cDataAccess = Nothing

                'get images
                cDataAccess = New clsDataAccess
                dsData = cDataAccess.ExecuteReturnDataset("Select Photo from tblPhotos where HunterInfoID = " & nDBRecordID, "Data")
                If dsData.Tables.Count > 0 Then
                    For i = 0 To dsData.Tables("Data").Rows.Count - 1
                        objPic = New HPicture
                        objPic.PicPath = My.Settings.DBLocation & "\Images\" & dsData.Tables("Data").Rows(i).Item(0)
                        ' The bare stored file name is compared with CertPic, not the full path
                        ' built above.
                        If dsData.Tables("Data").Rows(i).Item(0) = sCertImage Then
                            objPic.IsSelected = True
                        Else
                            objPic.IsSelected = False
                        End If
                        Pictures.Add(objPic)
                    Next
                End If
                cDataAccess.Dispose()
                cDataAccess = Nothing
                dsData.Dispose()
                dsData = Nothing


                cDataAccess = New clsDataAccess
                dsData = cDataAccess.ExecuteReturnDataset("Select RackItem,RackSide,RackValue,RackIndex from tblRackData where HunterInfoID = " & nDBRecordID, "Data")
                If dsData.Tables.Count > 0 Then
                    For i = 0 To dsData.Tables("Data").Rows.Count - 1
                        ' AddItem takes item, index, side and value, while the Select lists item,
                        ' side, value and index, hence the column order 0, 3, 1, 2.
                        objRackData.AddItem(CInt(dsData.Tables("Data").Rows(i).Item(0)), CInt(dsData.Tables("Data").Rows(i).Item(3)), CInt(dsData.Tables("Data").Rows(i).Item(1)), CDbl(dsData.Tables("Data").Rows(i).Item(2)))
                    Next
                End If
                dsData.Dispose()
                dsData = Nothing
                cDataAccess.Dispose()
                cDataAccess = Nothing

                ' The score is computed only after every item is added; the species was already
                ' passed to the rack through the Species property.
                objRackData.CalculateScore()

            Else
                Return False
            End If
        Catch ex As Exception
            handleError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each text field becomes "", Pictures and objRackData become new empty instances and the ID
    ''' returns to -1.
    ''' </summary>
    Private Sub ClearMe()
        sCategory = ""
        sName = ""
        sDate = ""
        sSpecies = ""
        sHarvestLocation = ""
        sWeapon = ""
        sStory = ""
        Pictures = New Collection
        objRackData = New RackData
        nDBRecordID = -1
        bHasData = False
    End Sub

    ''' <summary>
    ''' For a new record the ID is taken as max(ID)+1, so an empty table gives 1 and a maximum of 41
    ''' gives 42. A single Insert or Update is built with quotes in text doubled. When it affects a
    ''' row, the photo rows and a fixed set of rack rows are deleted and rewritten: 1 spread, 2
    ''' beams, 8 circumferences, 100 typical and 100 non-typical tines, 211 rows on every save.
    ''' </summary>
    Public Sub SaveInformation()

        Try
            Dim cDataAccess As clsDataAccess
            Dim dsData As DataSet
            Dim sSql As String = ""

            Dim objPic As HPicture
            Dim i As Integer

            cDataAccess = New clsDataAccess
            ' Set before anything is written, so it is true after this call whether or not the
            ' save succeeds.
            bHasData = True

            If nDBRecordID = -1 Then

                dsData = cDataAccess.ExecuteReturnDataset("Select max(ID) from tblHunterInfo", "ID")
                If dsData.Tables.Count > 0 Then
                    If dsData.Tables("ID").Rows.Count > 0 Then
                        ' max(ID) over an empty table comes back as a null, which ToString turns
                        ' into "", so numbering starts at 1.
                        If dsData.Tables("ID").Rows(0).Item(0).ToString = "" Then
                            nDBRecordID = 1
                        Else
                            nDBRecordID = CInt(dsData.Tables("ID").Rows(0).Item(0)) + 1
                        End If
                    End If
                End If

                ' The ID stays -1 only if the max query returned no table or no row; nothing is
                ' written in that case.
                If nDBRecordID = -1 Then
                    MsgBox("Unable to get the next id for the record.", MsgBoxStyle.Information, Title:="Caldario")
                    Exit Sub
                End If

                sSql = "Insert into tblHunterInfo (ID,HunterName,HarvestDate,HarvestLocation,MyWeapon,MyStory,CertPic,"
                sSql = sSql & " Species,ScoreDate,Category,Classification,BTR,BTRS,BTRClass,SCI_Typical,SCI_Nontypical,BC_GrossTypical,BC_GrossNonTypical,BC_NetTypical,BC_NetNonTypical,Percentage1,Percentage2) "
                sSql = sSql & " values(" & nDBRecordID & ","
                ' Doubling each single quote keeps the SQL literal intact, so a location of Bear's
                ' Den is written as 'Bear''s Den'.
                sSql = sSql & "'" & sName.Replace("'", "''") & "'"
                ' A blank date, or one IsDate rejects, is written as NULL and never as a quoted
                ' string.
                If sDate = "" Then
                    sSql = sSql & ", NULL "
                Else
                    If IsDate(sDate) = True Then
                        sSql = sSql & ",'" & sDate & "'"
                    Else
                        sSql = sSql & ", NULL "
                    End If
                End If
                sSql = sSql & ", '" & sHarvestLocation.Replace("'", "''") & "'"
                sSql = sSql & ", '" & sWeapon.Replace("'", "''") & "'"
                sSql = sSql & ", '" & sStory.Replace("'", "''") & "'"
                ' CertPic starts empty and is filled in by the photo loop further down once the
                ' selected picture's row is inserted.
                sSql = sSql & ", ''"
                sSql = sSql & ", '" & sSpecies.Replace("'", "''") & "'"
                ' ScoreDate is set to today's short date on every save, for inserts and updates
                ' alike.
                sSql = sSql & ", '" & Date.Now.ToShortDateString & "'"
                sSql = sSql & ", '" & sCategory.Replace("'", "''") & "'"
                sSql = sSql & ", '" & sClassification.Replace("'", "''") & "'"
                ' Str writes each number with a decimal point in every culture, as SQL reads it.
                sSql = sSql & ", " & Str(objRackData.Get_BTR)
                sSql = sSql & ", " & Str(objRackData.Get_BTRS)
                sSql = sSql & ", '" & objRackData.Get_BTRClass.Replace("'", "''") & "'"
                sSql = sSql & ", " & Str(objRackData.Get_SCI_Typical)
                sSql = sSql & ", " & Str(objRackData.Get_SCI_NonTypical)
                sSql = sSql & ", " & Str(objRackData.Get_BC_GrossTypical)
                sSql = sSql & ", " & Str(objRackData.Get_BC_GrossNonTypical)
                sSql = sSql & ", " & Str(objRackData.Get_BC_NetTypical)
                sSql = sSql & ", " & Str(objRackData.Get_BC_NetNonTypical)
                ' The two percentage values are stored as quoted text, unlike the numeric score
                ' columns.
                sSql = sSql & ", '" & objRackData.GetPercentages(1).ToString.Replace("'", "''") & "'"
                sSql = sSql & ", '" & objRackData.GetPercentages(2).ToString.Replace("'", "''") & "'"
                sSql = sSql & ")"
            Else
                sSql = "Update tblHunterInfo set "
                sSql = sSql & " HunterName = '" & sName.Replace("'", "''") & "'"

                If sDate = "" Then
                    sSql = sSql & ", HarvestDate = NULL "
                Else
                    If IsDate(sDate) = True Then
                        sSql = sSql & ", HarvestDate = '" & sDate & "'"
                    Else
                        sSql = sSql & ", HarvestDate =  NULL "
                    End If
                End If

                sSql = sSql & " , HarvestLocation = '" & sHarvestLocation.Replace("'", "''") & "'"
                sSql = sSql & " , MyWeapon = '" & sWeapon.Replace("'", "''") & "'"
                sSql = sSql & " , MyStory = '" & sStory.Replace("'", "''") & "'"
                sSql = sSql & " , Species = '" & sSpecies.Replace("'", "''") & "'"
                sSql = sSql & " , ScoreDate = '" & Date.Now.ToShortDateString & "'"
                sSql = sSql & " , Category = '" & sCategory.Replace("'", "''") & "'"
                sSql = sSql & ", Classification = '" & sClassification.Replace("'", "''") & "'"
                sSql = sSql & ",BTR =  " & Str(objRackData.Get_BTR)
                sSql = sSql & ",BTRS =  " & Str(objRackData.Get_BTRS)
                sSql = sSql & ",BTRClass = '" & objRackData.Get_BTRClass.Replace("'", "''") & "'"
                sSql = sSql & ",SCI_Typical =  " & Str(objRackData.Get_SCI_Typical)
                sSql = sSql & ",SCI_Nontypical = " & Str(objRackData.Get_SCI_NonTypical)
                sSql = sSql & ",BC_GrossTypical =  " & Str(objRackData.Get_BC_GrossTypical)
                sSql = sSql & ",BC_GrossNonTypical = " & Str(objRackData.Get_BC_GrossNonTypical)
                sSql = sSql & ",BC_NetTypical = " & Str(objRackData.Get_BC_NetTypical)
                sSql = sSql & ",BC_NetNonTypical = " & Str(objRackData.Get_BC_NetNonTypical)
                sSql = sSql & ",Percentage1 = '" & objRackData.GetPercentages(1).ToString.Replace("'", "''") & "'"
                sSql = sSql & ",Percentage2 = '" & objRackData.GetPercentages(2).ToString.Replace("'", "''") & "'"
                ' The update targets the single row whose ID matches the loaded or previously
                ' saved record.
                sSql = sSql & " WHERE ID = " & nDBRecordID

            End If
            ' A count above zero from ExecuteStatement is taken to mean the header row was
            ' written.
            If cDataAccess.ExecuteStatement(sSql) > 0 Then
                If nDBRecordID = -1 Then
                    'get id number from db
                    dsData = cDataAccess.ExecuteReturnDataset("Select @@identity from tblHunterInfo", "ID")
                    If dsData.Tables.Count > 0 Then
                        If dsData.Tables("ID").Rows.Count > 0 Then
                            nDBRecordID = CInt(dsData.Tables("ID").Rows(0).Item(0))
                        End If
                    End If
                    dsData.Dispose()
                    dsData = Nothing
                End If
                If nDBRecordID = -1 Then
                    dsData = cDataAccess.ExecuteReturnDataset("Select max(ID) from tblHunterInfo where huntername = '" & sName.Replace("'", "''") & "'", "ID")
                    If dsData.Tables.Count > 0 Then
                        If dsData.Tables("ID").Rows.Count > 0 Then
                            nDBRecordID = CInt(dsData.Tables("ID").Rows(0).Item(0))
                        End If
                    End If
                    dsData.Dispose()
                    dsData = Nothing
                End If
            Else
                ' Nothing was written, so no photo or rack rows are written for the ID either.
                nDBRecordID = -1
            End If
            ' The ID is -1 here only when the header statement wrote nothing, so no dependent rows
            ' are touched.
            If nDBRecordID = -1 Then
                MsgBox("Unable to save the data. Please try again later.", MsgBoxStyle.Information, Title:="Caldario")
            Else
                'photos
                cDataAccess.ExecuteStatement("Delete * from tblPhotos where HunterInfoID = " & nDBRecordID)
                For Each objPic In Pictures
                    ' Only the file name is stored, and CertPic is updated only for the selected
                    ' picture whose own row was inserted.
                    If cDataAccess.ExecuteStatement("Insert into tblPhotos (HunterInfoID,Photo) values (" & nDBRecordID & ", '" & objPic.PicPath.Replace(My.Settings.DBLocation & "\Images\", "").Replace("'", "''") & "')") <> 0 Then
                        If objPic.IsSelected = True Then
                            cDataAccess.ExecuteStatement("Update tblHunterInfo set CertPic = '" & objPic.PicPath.Replace(My.Settings.DBLocation & "\Images\", "").Replace("'", "''") & "' where ID = " & nDBRecordID)
                        End If
                    End If
                Next

                'rackdata
                cDataAccess.ExecuteStatement("Delete * from tblRackData where HunterInfoID = " & nDBRecordID)
                ' Spread has no side or position, so it is stored with side 0 and index 0.
                cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.Spread & ",0," & Str(objRackData.GetItem(RackItemType.Spread, 0, RackSide.NONE, False)) & ",0)")
                cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.Beam & "," & RackSide.Left & "," & Str(objRackData.GetItem(RackItemType.Beam, 0, RackSide.Left, False)) & ",0)")
                cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.Beam & "," & RackSide.Right & "," & Str(objRackData.GetItem(RackItemType.Beam, 0, RackSide.Right, False)) & ",0)")
                ' Circumferences are written for positions 1 to 4 on each side, eight rows in all.
                For i = 1 To 4
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.Circumference & "," & RackSide.Right & "," & Str(objRackData.GetItem(RackItemType.Circumference, i, RackSide.Right, False)) & "," & i & ")")
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.Circumference & "," & RackSide.Left & "," & Str(objRackData.GetItem(RackItemType.Circumference, i, RackSide.Left, False)) & "," & i & ")")
                Next
                ' Every tine slot from 1 to 50 is written on both sides whatever its value, so the
                ' row count does not depend on how many tines were measured.
                For i = 1 To 50
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.TypicalTine & "," & RackSide.Right & "," & Str(objRackData.GetItem(RackItemType.TypicalTine, i, RackSide.Right, False)) & "," & i & ")")
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.TypicalTine & "," & RackSide.Left & "," & Str(objRackData.GetItem(RackItemType.TypicalTine, i, RackSide.Left, False)) & "," & i & ")")
                Next
                For i = 1 To 50
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.NonTypicalTine & "," & RackSide.Right & "," & Str(objRackData.GetItem(RackItemType.NonTypicalTine, i, RackSide.Right, False)) & "," & i & ")")
                    cDataAccess.ExecuteStatement("Insert into tblRackData (HunterInfoID,RackItem,RackSide,RackValue,RackIndex) values (" & nDBRecordID & "," & RackItemType.NonTypicalTine & "," & RackSide.Left & "," & Str(objRackData.GetItem(RackItemType.NonTypicalTine, i, RackSide.Left, False)) & "," & i & ")")
                Next
            End If

            cDataAccess.Dispose()
            cDataAccess = Nothing

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The form is shown modally and disposed once it closes.
    ''' </summary>
    Public Sub ShowHunterInfo()
        Dim fHI As New fHunterInfo
        fHI.ShowDialog()
        fHI.Dispose()
        fHI = Nothing
    End Sub
    ''' <summary>
    ''' The collection is rebuilt without every entry whose full path equals sImg, and the file is
    ''' deleted for each match. The tblPhotos rows change only at the next SaveInformation. On an
    ''' error Pictures keeps its old contents, but files already deleted stay deleted, and the
    ''' result is False.
    ''' </summary>
    Public Function RemovePhoto(ByVal sImg As String)
        Try
            Dim objPic As HPicture
            Dim newPictures As New Collection
            For Each objPic In Pictures
                If objPic.PicPath = sImg Then
                    IO.File.Delete(sImg)
                Else
                    newPictures.Add(objPic)
                End If
            Next
            Pictures = Nothing
            Pictures = newPictures
            RemovePhoto = True
        Catch ex As Exception
            RemovePhoto = False
            handleError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Entries whose path equals sImg are flagged and all others are unflagged, so an unmatched
    ''' path leaves no picture selected. The same HPicture objects go into a new collection.
    ''' </summary>
    Public Sub SetSelectedPhoto(ByVal sImg As String)
        Try
            Dim objPic As HPicture
            Dim newPictures As New Collection
            For Each objPic In Pictures
                If objPic.PicPath = sImg Then
                    objPic.IsSelected = True
                Else
                    objPic.IsSelected = False
                End If
                newPictures.Add(objPic)
            Next
            Pictures = Nothing
            Pictures = newPictures
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The copy is named from the database file name without ".mdb", an underscore and a counter
    ''' value, with no extension, in the Images folder: gsCurrentDB "Deer.mdb" and counter 12 give
    ''' DBLocation\Images\Deer_12. The first picture added becomes the selected one. The new path is
    ''' returned, or "" when the counter cannot be read, the copy is not found or an error occurs.
    ''' </summary>
    Public Function AddPhoto(ByVal sImgtoAdd As String) As String
        Try
            Dim nId As Integer = fcnGetNextPhotoID()
            Dim sNewPath As String
            Dim objPic As HPicture

            ' -1 is the counter function's signal that tblLastPhoto could not be read.
            If nId = -1 Then Return ""

            Dim bFileExists As Boolean = False
            ' The loop draws a new counter value each time the name is already on disk and ends at
            ' the first free name.
            Do
                If IO.File.Exists(My.Settings.DBLocation & "\Images\" & gsCurrentDB.Replace(".mdb", "") & "_" & nId) = True Then
                    nId = fcnGetNextPhotoID()
                Else
                    bFileExists = True
                End If
            Loop Until bFileExists = True

            IO.File.Copy(sImgtoAdd, My.Settings.DBLocation & "\Images\" & gsCurrentDB.Replace(".mdb", "") & "_" & nId)
            ' The path is added to Pictures only after the copied file is confirmed on disk.
            If IO.File.Exists(My.Settings.DBLocation & "\Images\" & gsCurrentDB.Replace(".mdb", "") & "_" & nId) = True Then
                sNewPath = My.Settings.DBLocation & "\Images\" & gsCurrentDB.Replace(".mdb", "") & "_" & nId
                objPic = New HPicture
                objPic.PicPath = sNewPath
                If Pictures.Count = 0 Then
                    objPic.IsSelected = True
                Else
                    objPic.IsSelected = False
                End If
                ' Index counts from 1 and is set only here, not when pictures are loaded from the
                ' database.
                objPic.Index = Pictures.Count + 1
                Pictures.Add(objPic)
                Return sNewPath
            Else
                Return ""
            End If

        Catch ex As Exception
            handleError(ex)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored LastPhotoID and then increments it in the table. When the table has no
    ''' row it returns 1 and stores 2, so the next call returns 2. It returns -1 when no table comes
    ''' back or an error occurs.
    ''' </summary>
    Private Function fcnGetNextPhotoID()
        Try
            Dim dsData As DataSet
            Dim id As Integer = -1
            cDataAccess = New clsDataAccess
            dsData = cDataAccess.ExecuteReturnDataset("Select LastPhotoID from tblLastPhoto", "LastPhoto")
            If dsData.Tables.Count > 0 Then
                If dsData.Tables("LastPhoto").Rows.Count > 0 Then
                    id = Convert.ToInt32(dsData.Tables("LastPhoto").Rows(0).Item(0))
                    cDataAccess.ExecuteStatement("Update tblLastPhoto set LastPhotoID = LastPhotoID + 1")
                Else
                    id = 1
                    cDataAccess.ExecuteStatement("Insert into tblLastPhoto (LastPhotoID) values (2)")
                End If
            Else
                id = -1
            End If

            cDataAccess.Dispose()
            cDataAccess = Nothing
            dsData.Dispose()
            dsData = Nothing

            Return id

        Catch ex As Exception
            handleError(ex)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The date is kept as raw text; SaveInformation checks it with IsDate and writes NULL when it
    ''' is blank or fails.
    ''' </summary>
    Public Property HDate() As String
        Get
            Return sDate
        End Get
        Set(ByVal Value As String)
            sDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter also passes the value to the rack data, so scoring uses this species; the getter
    ''' trims while the stored value is kept as given.
    ''' </summary>
    Public Property Species() As String
        Get
            Return sSpecies.Trim
        End Get
        Set(ByVal Value As String)
            sSpecies = Value
            Me.objRackData.Species = Value
        End Set
    End Property

    ''' <summary>
    ''' The live collection is returned, and RemovePhoto and SetSelectedPhoto swap in a new one, so
    ''' a reference held by a caller stops tracking later changes.
    ''' </summary>
    Public Function GetPictures() As Collection
        Return Pictures
    End Function

    Public Property Story() As String
        Get
            Return sStory
        End Get
        Set(ByVal Value As String)
            sStory = Value
        End Set
    End Property

    ''' <summary>
    ''' Like Category, HarvestLocation and HunterName, the getter trims while the setter stores the
    ''' value untouched; Story, Classification and HDate are returned without trimming.
    ''' </summary>
    Public Property Weapon() As String
        Get
            Return sWeapon.Trim
        End Get
        Set(ByVal Value As String)
            sWeapon = Value
        End Set
    End Property

    Public Property HarvestLocation() As String
        Get
            Return sHarvestLocation.Trim
        End Get
        Set(ByVal Value As String)
            sHarvestLocation = Value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return sCategory.Trim
        End Get
        Set(ByVal Value As String)
            sCategory = Value
        End Set
    End Property

    Public Property Classification() As String
        Get
            Return sClassification
        End Get
        Set(ByVal Value As String)
            sClassification = Value
        End Set
    End Property

    Public Property HunterName() As String
        Get
            Return sName.Trim
        End Get
        Set(ByVal Value As String)
            sName = Value
        End Set
    End Property
    ''' <summary>
    ''' ClearMe puts a new instance into the unsaved state, with ID -1 and empty collections.
    ''' </summary>
    Public Sub New()
        ClearMe()
    End Sub
End Class
