' Shows and edits a grid that links services to rooms, with one row per service (from records
' where MixedCourseYesNo is 0), one Boolean column per distinct room name, and an "All Rooms"
' column in column 1. Load builds the grid and then applies the stored Service_Rooms_Linking
' records by matching service code and room name. Clicks keep the All Rooms column in step with
' the room columns through UpdateCheckAllColumn. Save rewrites the whole link table from the grid.
' When CallingForm is "Reports", the grid is read-only and only printing is offered.
Imports ADODB
Public Class frmServices_Rooms_Linking
    ''' <summary>
    ''' This must be set before the form loads, because Load reads it to choose between edit mode
    ''' and report mode, and the click handler checks it again.
    ''' </summary>
    Public CallingForm As String


    Private Sub frmServices_Rooms_Linking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I, J As Integer
        Dim RsTemp As Recordset
        Dim RsRoms As Recordset
        Dim SerCodeArr, RmNamrArr

        ' Without a branch code the form stays empty, since the grid is never filled.
        If Not GetBranchCodeDefined() Then Exit Sub

        grdServiceRoomsLinking.Rows.Count = 2
        Call FillGridNoIndex("Select distinct Service_Code + '-' + ServiceName from services_Master where MixedCourseYesNo=0 Order by Service_Code + '-' + ServiceName", grdServiceRoomsLinking, False)


        'Fill the colums with rooms names
        RsTemp = New Recordset
        RsTemp = FetchRs("Select distinct Room_Name from Service_Rooms Order by Room_Name")
        ' Column 0 holds the service text and column 1 holds All Rooms, so the count is rooms + 2;
        ' for example, 3 rooms give 5 columns, with room names in columns 2 to 4.
        grdServiceRoomsLinking.Cols.Count = RsTemp.RecordCount + 2
        grdServiceRoomsLinking(0, 1) = "All Rooms"
        grdServiceRoomsLinking.Cols(1).DataType = GetType(Boolean)
        For I = 2 To RsTemp.RecordCount + 1
            grdServiceRoomsLinking(0, I) = RsTemp.Fields(0).Value
            grdServiceRoomsLinking.Cols(I).DataType = GetType(Boolean)
            RsTemp.MoveNext()
        Next
        RsTemp.Close()

        'If the calling form is reports then set the grid as a report grid
        If CallingForm = "Reports" Then
            cmdSave.Visible = False
            'Set the grid readonly
            For I = 1 To grdServiceRoomsLinking.Cols.Count - 1
                grdServiceRoomsLinking.Cols(I).AllowEditing = False
            Next
        Else
            cmdPrint.Visible = False
        End If

        'Fill the links

        RsTemp = FetchRs("Select * from Service_Rooms_Linking Order by Service_Code,RoomID")
        RsRoms = New Recordset
        Do While Not RsTemp.EOF
            ' Link records store RoomID, but the grid columns are keyed by room name, so each
            ' link's room name is looked up first.
            RsRoms = FetchRs("Select Room_Name from Service_Rooms where RoomID=" & RsTemp.Fields("RoomID").Value)
            For I = 1 To grdServiceRoomsLinking.Rows.Count - 1
                ' The service code is the text before the first hyphen, so "S01-Massage" gives
                ' "S01" to compare with the record's Service_Code.
                SerCodeArr = Split(grdServiceRoomsLinking(I, 0), "-")
                If SerCodeArr(0) = RsTemp.Fields("Service_Code").Value Then
                    For J = 2 To grdServiceRoomsLinking.Cols.Count - 1
                        If grdServiceRoomsLinking(0, J) = RsRoms.Fields("Room_Name").Value Then
                            If RsTemp.Fields("Linked").Value = True Then
                                grdServiceRoomsLinking(I, J) = True
                            Else
                                grdServiceRoomsLinking(I, J) = False
                            End If
                        End If
                    Next
                    ' All Rooms is recomputed after each link is applied, so it ends up checked
                    ' only once every room in the row is linked.
                    UpdateCheckAllColumn(I)
                End If
            Next
            RsRoms.Close()
            RsTemp.MoveNext()
        Loop

        RsTemp.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub grdServiceRoomsLinking_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdServiceRoomsLinking.Click
        Dim I As Integer

        If CallingForm = "Reports" Then Exit Sub

        ' A click in the All Rooms column copies that cell's current value to every room column in
        ' the selected row.
        If grdServiceRoomsLinking.ColSel = 1 Then       'All check boxes
            If grdServiceRoomsLinking(grdServiceRoomsLinking.RowSel, 1) = True Then
                For I = 2 To grdServiceRoomsLinking.Cols.Count - 1
                    grdServiceRoomsLinking(grdServiceRoomsLinking.RowSel, I) = True
                Next
            Else
                For I = 2 To grdServiceRoomsLinking.Cols.Count - 1
                    grdServiceRoomsLinking(grdServiceRoomsLinking.RowSel, I) = False
                Next
            End If
        Else
            ' Unchecking any room clears All Rooms, and the recount below sets it again when every
            ' room column in the row is checked.
            If grdServiceRoomsLinking(grdServiceRoomsLinking.RowSel, grdServiceRoomsLinking.ColSel) = False Then
                grdServiceRoomsLinking(grdServiceRoomsLinking.RowSel, 1) = False    'Check all col
            End If
            UpdateCheckAllColumn(grdServiceRoomsLinking.RowSel)
        End If
    End Sub

    ''' <summary>
    ''' Column 1 of the row becomes True only when every room column is True, and the scan stops at
    ''' the first cell that is not. A grid with no room columns leaves it True.
    ''' </summary>
    Private Sub UpdateCheckAllColumn(ByVal RowNum As Integer)
        Dim J As Integer
        Dim AllSet As Boolean

        AllSet = True
        For J = 2 To grdServiceRoomsLinking.Cols.Count - 1
            If grdServiceRoomsLinking(RowNum, J) = True Then
                AllSet = True
            Else
                AllSet = False
                Exit For
            End If
        Next
        grdServiceRoomsLinking(RowNum, 1) = AllSet
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim I, J As Integer
        Dim RsSerRomlink As Recordset
        Dim RsTemp As Recordset
        Dim SerCodeArr

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Saving replaces everything: all links are deleted and the ID counter is reset, then
            ' one record is written per service and room cell, checked or not. For example, 4
            ' services and 3 rooms give 12 records, each with Linked set to 1 or 0.
            Conn.Execute("Delete from Service_Rooms_Linking")
            Conn.Execute("Update PrimaryKeyMax_IDS set UniqueColumnMaxValue=1 where UniqueTableName='Service_Rooms_Linking'")
            RsSerRomlink = New Recordset
            RsTemp = New Recordset
            RsSerRomlink.Open("Select * from Service_Rooms_Linking", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            For I = 1 To grdServiceRoomsLinking.Rows.Count - 1
                For J = 2 To grdServiceRoomsLinking.Cols.Count - 1
                    RsSerRomlink.AddNew()
                    ' IDs come from GetMaxID, which works from the PrimaryKeyMax_IDS counter reset
                    ' just above.
                    RsSerRomlink.Fields("ServiceRoomLinkID").Value = CDec(GetMaxID("Service_Rooms_Linking"))
                    SerCodeArr = Split(grdServiceRoomsLinking(I, 0), "-")
                    RsSerRomlink.Fields("Service_Code").Value = SerCodeArr(0)
                    ' The room's ID is found from the column header name, with quotes escaped by
                    ' FixQuotes.
                    RsTemp = FetchRs("Select RoomID from Service_Rooms where Room_Name='" & FixQuotes(grdServiceRoomsLinking(0, J)) & "'")
                    RsSerRomlink.Fields("RoomID").Value = RsTemp.Fields(0).Value
                    RsSerRomlink.Fields("Br_Code").Value = gBranchCode
                    RsTemp.Close()
                    RsSerRomlink.Fields("Linked").Value = IIf(grdServiceRoomsLinking(I, J) = True, 1, 0)
                    RsSerRomlink.Update()
                Next
            Next
            RsSerRomlink.Close()

            Me.Cursor = Cursors.Default
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CloseRecordset(RsSerRomlink)
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' The report is filtered on Linked=1, so only checked service and room pairs are printed.
        DisplayReport("Select * from View_Services_Rooms_Linking where Linked=1", "..\Reports\Services\crptServices_Roomslink.rpt", False, 60, "Services Rooms Linking ")
    End Sub
End Class
