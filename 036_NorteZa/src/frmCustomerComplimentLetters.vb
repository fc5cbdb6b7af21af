' Lists customers due a compliment letter within a date range, prints the chosen letters and logs
' each print. Display fills the grid with birthday rows, then adds one row per customer for every
' yearly occasion in the range, then adds print history from Customer_Compliments_Letters. Check
' All ticks the rows, and Print creates or updates a history record for each ticked row, collects
' their IDs and passes them to a Crystal report. Print reads the grid columns that Display lays
' out, so Display has to run first.
#Region "Imports"
Imports C1.Win.C1FlexGrid
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing

#End Region

Public Class frmCustomerComplimentLetters

    Private Sub frmCustomerComplimentLetters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range is the last seven days, so a Load on the 10th sets the range from the
        ' 3rd to the 10th.
        dtpFromDate.Value = DateAdd(DateInterval.Day, -7, Today.Date)
        dtpToDate.Value = Today.Date
        ' Row 0 is the header, because every loop in this form starts at row 1.
        grdComplimentList.Rows.Count = 2
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplay.Click
        Try
            ' Dropping to one row clears the previous results. Raising the count back to two
            ' leaves a blank row 1 for the fills below.
            grdComplimentList.Rows.Count = 1
            grdComplimentList.Rows.Count = 2
            Dim rsTemp As New ADODB.Recordset
            Dim strSql As String

            ' Only compliments flagged Birthday=1 are read, and only the first row returned is
            ' used, because there is no loop here.
            rsTemp = FetchRs("Select ComplimentID,ComplimentTitle from CustomerComplimentList where Birthday=1")
            If rsTemp.EOF = False Then
                ' The DOB is moved into the From and To dates' years, then tested against the range. For
                ' example, DOB 05/03/1980 with From 01/03/2024 becomes 05/03/2024, which falls
                ' inside 01/03/2024 to 07/03/2024. Column 0 carries ComplimentID and column 5 the
                ' From year; the letter lookups and the print step rely on both.
                strSql = "Select '" & rsTemp.Fields("ComplimentID").Value & "' ,'' as SrNo,Customer_AcNo,Customer_Title + ' ' + Customer_FirstName + ' ' + Customer_LastName as CustomerName,'" & FixQuotes(rsTemp.Fields("ComplimentTitle").Value & "") & "',year('" & FormatDate(dtpFromDate.Value) & "'),Customer_DOB from Customers where Is_Deleted='N' and (dateadd(year,datediff(year,Customer_DOB,'" & FormatDate(dtpFromDate.Value) & "'),Customer_DOB) between '" & FormatDate(dtpFromDate.Value) & "' and '" & FormatDate(dtpToDate.Value) & "' or dateadd(year,datediff(year,Customer_DOB,'" & FormatDate(dtpToDate.Value) & "'),Customer_DOB) between '" & FormatDate(dtpFromDate.Value) & "' and '" & FormatDate(dtpToDate.Value) & "') order by month(customer_dob),day(customer_dob)"
                FillGrid(strSql, grdComplimentList, True, False)
            End If
            rsTemp.Close()

            ' Yearly occasions use the same projection into the From and To years, so each stored date
            ' matches no matter which year it was entered with.
            strSql = "Select ComplimentID,DisplayDateForEveryYear,ComplimentTitle from CustomerComplimentList where dateadd(year,datediff(year,DisplayDateForEveryYear,'" & FormatDate(dtpFromDate.Value) & "'),DisplayDateForEveryYear) between '" & FormatDate(dtpFromDate.Value) & "' and '" & FormatDate(dtpToDate.Value) & "' or dateadd(year,datediff(year,DisplayDateForEveryYear,'" & FormatDate(dtpToDate.Value) & "'),DisplayDateForEveryYear) between '" & FormatDate(dtpFromDate.Value) & "' and '" & FormatDate(dtpToDate.Value) & "' order by month(DisplayDateForEveryYear),day(DisplayDateForEveryYear)"
            rsTemp = FetchRs(strSql)
            If rsTemp.EOF = False Then
                While rsTemp.EOF = False
                    ' Each yearly occasion is paired with every customer that is not deleted, and
                    ' column 6 takes the occasion's date instead of a DOB. For example, two
                    ' occasions in range and 100 customers give 200 rows.
                    strSql = "Select '" & rsTemp.Fields("ComplimentID").Value & "','' as SrNo,Customer_AcNo,Customer_Title + ' ' + Customer_FirstName + ' ' + Customer_LastName as CustomerName,'" & FixQuotes(rsTemp.Fields("ComplimentTitle").Value & "") & "',year('" & FormatDate(dtpFromDate.Value) & "'),'" & rsTemp.Fields("DisplayDateForEveryYear").Value & "' from Customers where Is_Deleted='N' "
                    ' Row 1 column 0 is empty only when no birthday rows were loaded. In that case
                    ' the first occasion fills the grid, and each later one is appended after the
                    ' current last row.
                    If grdComplimentList.Item(1, 0) Is Nothing Then
                        FillGrid(strSql, grdComplimentList, True, False)
                    Else
                        FillGridAddFromRow(strSql, grdComplimentList.Rows.Count, grdComplimentList, False, False)
                    End If
                    rsTemp.MoveNext()
                End While
            End If
            rsTemp.Close()

            Dim i As Integer
            For i = 1 To grdComplimentList.Rows.Count - 1
                ' Rows with no account number, such as the blank row left when nothing matched,
                ' are skipped.
                If Len(grdComplimentList.Item(i, 2)) > 0 Then
                    ' History is keyed by account, year (column 5) and ComplimentID (column 0).
                    ' The subquery adds the first name of the user who printed the letter.
                    rsTemp.Open("Select *,(Select Usr_FName from User_Logins where Usr_Code=Customer_Compliments_Letters.PrintedBy) as UserPrinted from Customer_Compliments_Letters where Customer_AccNo='" & FixQuotes(grdComplimentList.Item(i, 2)) & "' and PrintedYear='" & FixQuotes(grdComplimentList.Item(i, 5)) & "' and ComplimentID='" & grdComplimentList.Item(i, 0) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rsTemp.EOF = False Then
                        ' Columns 8 to 11 stay empty for letters never printed.
                        grdComplimentList.Item(i, 8) = rsTemp.Fields("Printed").Value
                        grdComplimentList.Item(i, 9) = rsTemp.Fields("UserPrinted").Value
                        grdComplimentList.Item(i, 10) = rsTemp.Fields("NoOfPrints").Value
                        grdComplimentList.Item(i, 11) = rsTemp.Fields("PrintedDateTime").Value
                    End If
                    rsTemp.Close()
                End If
            Next
        Catch
            MsgBox("Error in filling the Compliments List", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckAll.Click
        Dim i As Integer
        For i = 1 To grdComplimentList.Rows.Count - 1
            If Len(grdComplimentList.Item(i, 2)) > 0 Then
                ' Column 7 is the tick box that the Print button reads.
                grdComplimentList.Item(i, 7) = True
            End If
        Next
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim rsTemp As ADODB.Recordset
        Dim strIds As String
        Try
            Me.Cursor = Cursors.WaitCursor
            rsTemp = New ADODB.Recordset
            Dim i As Integer
            For i = 1 To grdComplimentList.Rows.Count - 1
                If grdComplimentList.Item(i, 7) = True Then
                    rsTemp.Open("Select * from Customer_Compliments_Letters where Customer_AccNo='" & FixQuotes(grdComplimentList.Item(i, 2)) & "' and PrintedYear='" & FixQuotes(grdComplimentList.Item(i, 5)) & "' and ComplimentID=" & grdComplimentList.Item(i, 0), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Each customer, year and compliment has one history record. The first print
                    ' creates it and later prints update the same record.
                    If rsTemp.EOF = True Then
                        rsTemp.AddNew()
                        rsTemp.Fields("Compliment_CustomerID").Value = CDec(GetMaxID("Customer_Compliments_Letters"))
                        rsTemp.Fields("ComplimentID").Value = grdComplimentList.Item(i, 0)
                        rsTemp.Fields("Customer_AccNo").Value = grdComplimentList.Item(i, 2)
                        rsTemp.Fields("PrintedYear").Value = grdComplimentList.Item(i, 5)
                    End If
                    rsTemp.Fields("Printed").Value = 1
                    rsTemp.Fields("PrintedBy").Value = gUserID
                    rsTemp.Fields("PrintedDateTime").Value = System.DateTime.Now
                    ' The count grows by one for each print, so a third print of the same letter
                    ' sets it to 3.
                    rsTemp.Fields("NoOfPrints").Value += 1
                    ' strIds starts as Nothing, which VB treats as equal to "", so the first ID
                    ' gets no leading comma and the list reads like 12,15,20.
                    If strIds = "" Then
                        strIds = rsTemp.Fields("Compliment_CustomerID").Value
                    Else
                        strIds += "," & rsTemp.Fields("Compliment_CustomerID").Value
                    End If
                    ' The records are saved before the report runs, so the report's view can find
                    ' them. If the report fails, those rows are still marked as printed.
                    rsTemp.Update()
                    rsTemp.Close()
                End If
            Next
            ' When no row is ticked, no report is shown.
            If strIds <> "" Then
                DisplayReport("Select * from View_rpt_ComplimentList where Compliment_CustomerID in(" & strIds & ")", "..\crptCustomer_ComplimentLetters.rpt", False, 60, "Customer Compliments List")
            Else
            End If
            Me.Cursor = Cursors.Default
        Catch
            ' The cursor is reset on this path too, so an error does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
            MsgBox("Error while Printinging the Customer Details" & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Class
