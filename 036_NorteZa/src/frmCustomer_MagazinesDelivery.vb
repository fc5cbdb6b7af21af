' Builds and saves a daily magazine delivery round for one delivery group and shift on a chosen
' date. Picking a group or changing the date runs FillCustomerMagazines, which reads active
' subscriptions, keeps those due on that date, adds each through AddRow, then numbers rows per
' customer in MergeSameColumns and marks already saved deliveries in CheckandUpdatePreviousValues.
' Save writes the round master and one detail row for each grid row not yet saved, shows the round
' report and refills the grid. DeliveryMasterID, set during the fill, tells Save which master row
' to update.
Imports VB = Microsoft.VisualBasic
Public Class frmCustomer_MagazinesDelivery
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the id of a saved round master; 0 makes Save create a new one. FillCustomerMagazines
    ''' resets it and loads the round saved for the group, shift and date.
    ''' </summary>
    Dim DeliveryMasterID As Decimal

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Bound to the delivery group combo, so choosing a group rebuilds the grid.
    ''' </summary>
    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddressLine2.SelectedIndexChanged
        Call FillCustomerMagazines()
    End Sub

    Private Sub FillCustomerMagazines()
        Try
            ' With no group chosen the grid is not cleared and keeps any earlier rows.
            If cmbAddressLine2.Text = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Cleared before the lookup so that a group, shift and date with no saved round makes
            ' Save insert a new master.
            DeliveryMasterID = 0
            Call IntialiseGrid(grdCustomers)

            ' DayOfWeek.ToString gives the English day name, such as "Monday", so subscriptions
            ' typed by weekday are fetched only on that day.
            Dim WeekDay As String = dtpSelectDate.Value.DayOfWeek.ToString
            Dim CurrentDate As Date = dtpSelectDate.Value


            Dim rsCustomers As New ADODB.Recordset
            ' This recordset only decides which subscriptions are due; the grid rows themselves
            ' come from the query in AddRow.
            rsCustomers = FetchRs("Select CustomerAccNo,'' as SrNo,CustomerAccNo,Customer_Type,CompanyName as Name,Customer_Address,CentralProductCode,Product_Description ,0 as Pick,'' as MaxDeliveryDate,'',0 as dtlid,MagazineType,StartDate from ViewCustomerMagazine_DeliveryList where  Active=1 and ViewCustomerMagazine_DeliveryList.Shift='" & FixQuotes(cmbShift.Text) & "' and ViewCustomerMagazine_DeliveryList.DeliveryGroup='" & FixQuotes(cmbAddressLine2.Text) & "' and MagazineType in ('" & WeekDay & "','Fortnight','Monthly','Weekly') Order By DeliveryOrder")

            Dim RoundIntervel As Integer
            Dim MonthInterval As Integer
            If rsCustomers.EOF = False Then

                Do While rsCustomers.EOF = False

                    ' Days since the subscription start, e.g. start 1 March and date 15 March
                    ' gives 14, due for Weekly (14 Mod 7 = 0) but not Fortnight (14 Mod 15 = 1).
                    RoundIntervel = DateDiff(DateInterval.Day, CDate(rsCustomers.Fields("StartDate").Value), CurrentDate)
                    Select Case rsCustomers.Fields("MagazineType").Value
                        Case "Fortnight"
                            If (RoundIntervel Mod 15) = 0 Then
                                Call AddRow(rsCustomers.Fields("CustomerAccNo").Value, rsCustomers.Fields("CentralProductCode").Value, rsCustomers.Fields("MagazineType").Value)
                            End If
                        Case "Monthly"
                            ' Monthly is due when the day of month matches the start, e.g. start
                            ' 10 January and date 10 February gives a month interval of 1 and adds
                            ' the row, while the start date itself gives 0 and is skipped.
                            If CDate(rsCustomers.Fields("Startdate").Value).Day = CurrentDate.Day Then
                                MonthInterval = DateDiff(DateInterval.Month, CDate(rsCustomers.Fields("StartDate").Value), CurrentDate)
                                If MonthInterval > 0 Then
                                    Call AddRow(rsCustomers.Fields("CustomerAccNo").Value, rsCustomers.Fields("CentralProductCode").Value, rsCustomers.Fields("MagazineType").Value)
                                End If
                            End If
                        Case "Weekly"
                            If (RoundIntervel Mod 7) = 0 Then
                                Call AddRow(rsCustomers.Fields("CustomerAccNo").Value, rsCustomers.Fields("CentralProductCode").Value, rsCustomers.Fields("MagazineType").Value)
                            End If
                        ' Remaining types are weekday names, already limited to the selected day
                        ' by the query, so they are always added.
                        Case Else
                            Call AddRow(rsCustomers.Fields("CustomerAccNo").Value, rsCustomers.Fields("CentralProductCode").Value, rsCustomers.Fields("MagazineType").Value)
                    End Select
                    rsCustomers.MoveNext()
                Loop
            End If
            rsCustomers.Close()
            ' Runs after every row is added so the group numbers cover the whole grid.
            Call MergeSameColumns()
            Call CheckandUpdatePreviousValues()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Error in filling the Details", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Parameters are untyped, so they arrive as Object and are appended to "" before quoting.
    ''' </summary>
    Private Sub AddRow(ByVal CustomerAccNo, ByVal CentralProductCode, ByVal MagazineType)
        Dim rsCust As New ADODB.Recordset
        ' Products whose code contains "DayWeekly", in any letter case, are never added.
        If InStr(CentralProductCode, "DayWeekly", CompareMethod.Text) = 0 Then
            ' Any active pause whose start and end dates cover the selected date skips the
            ' customer for this product.
            rsCust = FetchRs("Select Is_Deleted from View_CustomerMagazinesOff where Is_Deleted='N' and StartDate<='" & FormatDate(dtpSelectDate.Value) & "' and EndDate>='" & FormatDate(dtpSelectDate.Value) & "' and CustomerAccNo='" & FixQuotes(CustomerAccNo & "") & "'")
            If rsCust.EOF Then
                rsCust.Close()
                ' Appends at index Rows.Count, i.e. after the last row; this query returns 13
                ' columns to match the grid and leaves the MagazineType column blank.
                Call FillGridAddFromRow("Select Top 1 CustomerAccNo,'' as SrNo,CustomerAccNo,Customer_Type,CompanyName as Name,Customer_Address,CentralProductCode,Product_Description ,0 as Pick,'' as MaxDeliveryDate,'',0 as dtlid,'' as MagazineType" _
                & " from ViewCustomerMagazine_DeliveryList where DeliveryGroup='" & FixQuotes(cmbAddressLine2.Text) & "' and CustomerAccNo='" & FixQuotes(CustomerAccNo & "") & "' and magazinetype='" & FixQuotes(MagazineType & "") & "' and CentralProductCode='" & FixQuotes(CentralProductCode) & "' Order By DeliveryOrder", grdCustomers.Rows.Count, grdCustomers, False, False)
            Else
                rsCust.Close()
            End If
        End If
    End Sub

    Private Sub CheckandUpdatePreviousValues()
        Dim rsChk As New ADODB.Recordset
        ' Finds a round already saved for the same group, shift and date; if one exists, its id
        ' becomes DeliveryMasterID so Save updates it rather than inserting.
        rsChk = FetchRs("Select EmployeeLinkedTo,DeliveryID  from CustomerMagazines_DeliveryMaster where RoadLinkedTo='" & FixQuotes(cmbAddressLine2.Text) & "'and  Shift='" & FixQuotes(Format(cmbShift.Text)) & "' and DeliveryDateTime='" & FormatDate(dtpSelectDate.Value) & "'")
        Dim EmployeeLinkedTo As String
        If rsChk.EOF = False Then
            DeliveryMasterID = CDec(rsChk.Fields("DeliveryID").Value)
            EmployeeLinkedTo = rsChk.Fields(0).Value
        End If
        rsChk.Close()

        Dim i As Integer
        Dim arrTemp
        ' Combo items read "code-name"; the item whose code part equals the saved employee is
        ' selected. With no saved round the current selection stays.
        For i = 0 To cmbEmployeeLinkedTo.Items.Count - 1
            arrTemp = Split(cmbEmployeeLinkedTo.Items(i), "-")
            If arrTemp(0) = EmployeeLinkedTo Then
                cmbEmployeeLinkedTo.SelectedIndex = i
                Exit For
            End If
        Next


        ' Row 0 is the header row.
        For i = 1 To grdCustomers.Rows.Count - 1
            If Len(grdCustomers.Item(i, 2)) > 0 Then
                ' Looks for a delivery detail already saved for this customer, product, shift and
                ' date.
                rsChk = FetchRs("Select EmployeeLinkedTo,DeliveryDtlID from View_AlreadyDeliverySummary where DeliveryDateTime='" & FormatDate(dtpSelectDate.Value) & "' and CustomerAccNo='" & FixQuotes(grdCustomers.Item(i, 2) & "") & "' and Shift='" & FixQuotes(Format(cmbShift.Text)) & "' and View_AlreadyDeliverySummary.CentralProductCode='" & FixQuotes(grdCustomers.Item(i, 6) & "") & "'")
                If Not rsChk.EOF Then
                    ' Column 8 ticks the pick box and column 11 keeps the detail id, so Save skips
                    ' inserting this row again.
                    grdCustomers.Item(i, 8) = 1
                    grdCustomers.Item(i, 11) = IIf(Len(rsChk.Fields("DeliveryDtlID").Value) = 0, 0, rsChk.Fields("DeliveryDtlID").Value)
                Else
                    ' A zero id makes Save insert a new detail row for this line.
                    grdCustomers.Item(i, 11) = 0
                End If
                rsChk.Close()

                If Len(grdCustomers.Item(i, 9)) > 0 Then
                    ' "01/01/1900" is treated as no date and blanked.
                    grdCustomers.Item(i, 9) = IIf(grdCustomers.Item(i, 9) = "01/01/1900", "", grdCustomers.Item(i, 9))
                End If

                If Len(grdCustomers.Item(i, 9)) > 0 Then
                    ' Column 10 gets the days from the date in column 9 to the selected date, e.g.
                    ' 5 March to 12 March gives 7.
                    grdCustomers.Item(i, 10) = DateDiff(DateInterval.Day, CDate(grdCustomers.Item(i, 9)), dtpSelectDate.Value)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Gives each run of rows with the same account in column 0 one number in column 1, and allows
    ''' merging of the customer columns 0 to 5 for display.
    ''' </summary>
    Private Sub MergeSameColumns()
        Dim i, j As Integer
        Dim GroupNo As Integer = 1
        Dim Cnt As Integer
        For i = 1 To grdCustomers.Rows.Count - 1
            Cnt = 0
            ' Counts every later row with the same account, not only adjacent ones, so the
            ' numbering expects a customer's rows to sit together.
            For j = i + 1 To grdCustomers.Rows.Count - 1
                If grdCustomers.Item(i, 0) = grdCustomers.Item(j, 0) Then
                    Cnt = Cnt + 1
                End If
            Next
            For j = i To i + Cnt
                grdCustomers.Item(j, 1) = GroupNo
            Next
            ' After the inner loop j is i + Cnt + 1, so i becomes the last row of the run and Next
            ' moves to the next customer. For accounts A, A, B: rows 1 and 2 get 1, row 3 gets 2.
            i = j - 1
            GroupNo = GroupNo + 1
        Next

        For i = 0 To 5
            grdCustomers.Cols.Item(i).AllowMerging = True
        Next
    End Sub

    Private Sub frmCustomer_MagazinesDelivery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a defined branch code the form is left empty.
        If GetBranchCodeDefined() = False Then Exit Sub
        Call IntialiseGrid(grdCustomers)

        Call FillCombo1(cmbAddressLine2, "Select Distinct(DeliveryGroup) from View_CustomerMagazinesList  Order By DeliveryGroup")
        Call FillCombo1(cmbShift, "Select distinct(Reason) FROM General_ReasonList where TableLinkedTo='PaperRounding' Order By Reason")
        ' The "code-name" format built here is what CheckandUpdatePreviousValues and Save split on
        ' "-".
        Call FillCombo1(cmbEmployeeLinkedTo, "Select distinct Usr_Code + '-' +  Usr_FName  from User_Logins  where Is_Deleted='N'")
        ' If this changes the date, ValueChanged fires, but with no group chosen yet the fill
        ' exits early.
        dtpSelectDate.Value = Today.Date
    End Sub

    Private Sub IntialiseGrid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        ' One row keeps only the header; 13 columns match the fields AddRow's query returns.
        grd.Rows.Count = 1
        grd.Cols.Count = 13
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub dtpSelectDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSelectDate.ValueChanged
        Call FillCustomerMagazines()

        Dim WeekDay() As String = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
        ' DayOfWeek counts from Sunday = 0, matching the array order.
        lblWeekDay.Text = WeekDay(Me.dtpSelectDate.Value.DayOfWeek)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If cmbEmployeeLinkedTo.Text = "" Then
                MsgBox("Please select the Employee who is linked to Delivery", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            ' Today and future dates are allowed; only earlier dates are refused.
            If dtpSelectDate.Value < Today.Date Then
                MsgBox("You cannot update roundings for passed dates", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Disabling the form blocks further input while rows are written.
            Me.Enabled = False


            Dim rsRound As New ADODB.Recordset
            Dim rsCheck As New ADODB.Recordset
            Dim arrTemp
            arrTemp = Split(cmbEmployeeLinkedTo.Text, "-")
            ' A DeliveryMasterID of 0 matches no row, so a new master is created with the id from
            ' GetMaxID.
            Dim CurrentMasterID As Decimal = DeliveryMasterID
            rsRound = FetchRs("Select * from CustomerMagazines_DeliveryMaster where DeliveryID=" & DeliveryMasterID)
            If rsRound.EOF Then
                rsRound.AddNew()
                CurrentMasterID = GetMaxID("CustomerMagazines_DeliveryMaster")
                rsRound.Fields("DeliveryID").Value = CurrentMasterID
            End If
            ' These fields are written for both new and existing masters, so an update also
            ' overwrites CreatedBy and CreatedDateTime.
            rsRound.Fields("RoadLinkedTo").Value = cmbAddressLine2.Text
            rsRound.Fields("EmployeeLinkedTo").Value = Trim(arrTemp(0))
            rsRound.Fields("Shift").Value = Trim(cmbShift.Text)
            rsRound.Fields("DeliveryDateTime").Value = FormatDate(dtpSelectDate.Value)
            rsRound.Fields("CreatedBy").Value = gUserID
            rsRound.Fields("CreatedDateTime").Value = Date.Now
            rsRound.Fields("Br_Code").Value = gBranchCode
            rsRound.Update()
            rsRound.Close()


            Dim i As Integer
            For i = 1 To grdCustomers.Rows.Count - 1
                If Len(grdCustomers.Item(i, 2)) > 0 Then
                    ' Column 11 holds 0 for rows not yet saved; rows that already have a detail id
                    ' are left unchanged.
                    rsRound = FetchRs("Select * from CustomerMagazines_DeliveryDetail where DeliverydtlID=" & grdCustomers.Item(i, 11))
                    If rsRound.EOF Then
                        rsRound.AddNew()
                        rsRound.Fields("DeliveryMstID").Value = CurrentMasterID
                        rsRound.Fields("CustomerAccNo").Value = grdCustomers.Item(i, 2)
                        rsRound.Fields("CentralProductCode").Value = grdCustomers.Item(i, 6)

                        ' Uses the price for a single item; if no such price exists, reading Price
                        ' raises an error, caught below, after the master and earlier details are
                        ' already written.
                        rsCheck = FetchRs("Select Price from Product_Qty_PriceList where CentralProductCode='" & FixQuotes(grdCustomers.Item(i, 6)) & "' and Number_Of_Items=1 and Is_Deleted='N'")
                        rsRound.Fields("MagazinePrice").Value = rsCheck.Fields("Price").Value
                        rsCheck.Close()

                        rsRound.Fields("CreatedBy").Value = gUserID
                        rsRound.Fields("CreatedDateTime").Value = Date.Now
                        rsRound.Fields("Br_Code").Value = gBranchCode
                        rsRound.Update()
                    End If
                    rsRound.Close()
                End If
            Next

            ' Re-enabled before the report opens.
            Me.Enabled = True

            Dim strSql As String
            ' The report is filtered by employee, date and group; the same query also feeds the
            ' MagazineTotals subreport.
            strSql = "Select * from View_rptPaperRounding where 1=1 "
            strSql = strSql & " and Usr_Code='" & FixQuotes(Trim(arrTemp(0))) & "'"
            strSql = strSql & " and DeliveryDateTime='" & FormatDate(dtpSelectDate.Value) & "' " _
            & " and RoadLinkedTo='" & FixQuotes(cmbAddressLine2.Text) & "'"
            Call DisplayReportwithSubReport(strSql, "..\Reports\Employees\crptEmployeesPaperRounding.rpt", "BranchDetails", "Select * From Branch_Information", "MagazineTotals", strSql, "", 55, False, "", "", "")

            Me.Cursor = Cursors.Default
            MsgBox("Records successfully Updated", MsgBoxStyle.Information, AppTitle)
            ' Refilling loads the round just saved.
            Call FillCustomerMagazines()
        Catch ex As Exception
            ' Rows written before the error remain in the database.
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            MsgBox("Error in Saving the Magazine Deliveries", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
End Class
