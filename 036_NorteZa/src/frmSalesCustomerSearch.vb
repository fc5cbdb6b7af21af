''' <summary>
''' Searches customer records and lists the matches in a read-only grid, then leaves the selected
''' customer's account number in SearchStr when Select is pressed. Load lays out the grid. Each
''' search resets it and builds one SQL query from whichever of the six filter boxes are filled, and
''' pressing Enter in any box runs that same search. New Customer and Customer History open other
''' forms only when the matching global access flag is True.
''' </summary>
Public Class frmSalesCustomerSearch
    Inherits NorteZa.frmAlphabetHeader
    ''' <summary>
    ''' Holds the column 0 value of the selected grid row, set only by cmdSelect_Click just before
    ''' the form closes.
    ''' </summary>
    Public SearchStr As String
    ''' <summary>
    ''' Wipes the grid back to 10 columns and 2 rows and sets captions, widths and read-only state
    ''' for columns 1 to 9. Column 0 is left unconfigured and receives the account number that
    ''' cmdSelect_Click reads back.
    ''' </summary>
    Private Sub IntializeGrids()
        With grdCustomerSearch
            .Clear()
            .Cols.Count = 10
            .Rows.Count = 2

            .Cols(1).Caption = "Sr.No."
            .Cols(1).Width = 50
            .Cols(1).AllowEditing = False
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            Dim Counter As Integer
            ' Numbers every row from the first non-fixed row to the last. After the reset to 2
            ' rows, that is at most one row.
            For Counter = .Rows.Fixed To .Rows.Count - 1
                .Item(Counter, 1) = Counter
            Next

            .Cols(2).Caption = "Acc No."
            .Cols(2).Width = 75
            .Cols(2).AllowEditing = False
            .Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(3).Caption = "Customer Name"
            .Cols(3).Width = 125
            .Cols(3).AllowEditing = False
            .Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(4).Caption = "Company Name"
            .Cols(4).Width = 115
            .Cols(4).AllowEditing = False
            .Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(5).Caption = "Address"
            .Cols(5).Width = 100
            .Cols(5).AllowEditing = False
            .Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(6).Caption = "Town"
            .Cols(6).Width = 70
            .Cols(6).AllowEditing = False
            .Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(7).Caption = "County"
            .Cols(7).Width = 70
            .Cols(7).AllowEditing = False
            .Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(8).Caption = "Post Code"
            .Cols(8).Width = 70
            .Cols(8).AllowEditing = False
            .Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

            .Cols(9).Caption = "Type Of Customer"
            .Cols(9).Width = 75
            .Cols(9).AllowEditing = False
            .Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        End With
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmSalesCustomerSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IntializeGrids()
    End Sub

    Private Sub frmSalesCustomerSearch_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtAccNo.Focus()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim sSql As String
        ' The constant condition 1=1 lets every optional filter below start with " and ". With all
        ' boxes empty, every row of the view is returned. The ten selected fields match the ten
        ' grid columns in order: the account number first for hidden column 0, an empty SrNo for
        ' column 1, and Companyname twice, for the Customer Name and Company Name columns.
        sSql = "Select CUSTOMER_ACNO,'' as SrNo, CUSTOMER_ACNO,  Companyname, Companyname,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, Customer_Type from ViewGetCustomerDetails where 1=1"

        If txtAccNo.Text <> "" Then
            ' Each filter wraps the FixQuotes result in % wildcards, so it matches anywhere in the
            ' field. For example, "12" matches an account number such as "A120". Filled boxes are
            ' combined with AND.
            sSql = sSql & " and Customer_AcNo like '%" & FixQuotes(txtAccNo.Text) & "%'"
        End If
        If txtAddress.Text <> "" Then
            sSql = sSql & " and CUSTOMER_ADDRESS like '%" & FixQuotes(txtAddress.Text) & "%'"
        End If
        If txtFirstName.Text <> "" Then
            sSql = sSql & " and Customer_FirstName like '%" & FixQuotes(txtFirstName.Text) & "%'"
        End If
        If txtLastName.Text <> "" Then
            sSql = sSql & " and Customer_LastName like '%" & FixQuotes(txtLastName.Text) & "%'"
        End If
        If txtPostCode.Text <> "" Then
            sSql = sSql & " and CUSTOMER_POSTCODE like '%" & FixQuotes(txtPostCode.Text) & "%'"
        End If
        If txtCompanyName.Text <> "" Then
            sSql = sSql & " and companyname like '%" & FixQuotes(txtCompanyName.Text) & "%'"
        End If
        ' The grid is reset before filling so no rows from an earlier search remain. The ORDER BY
        ' is appended only after every filter, because it must follow the WHERE conditions.
        IntializeGrids()
        sSql = sSql & " Order by companyname "
        FillGrid(sSql, grdCustomerSearch, True, False)
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtAccNo.Text = ""
        txtAddress.Text = ""
        txtCompanyName.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtPostCode.Text = ""

        ' Blanks all six filters and empties the grid, so a following search starts from an
        ' unfiltered query.
        grdCustomerSearch.Rows.Count = 2
        IntializeGrids()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' Column 0 holds the account number from the query's first field. The same value is passed
        ' to CheckPopUpNotesForCustomerAcNo along with the table and column names.
        SearchStr = grdCustomerSearch.Item(grdCustomerSearch.RowSel, 0)

        CheckPopUpNotesForCustomerAcNo("Customers", grdCustomerSearch.Item(grdCustomerSearch.RowSel, 0), "Customer_AcNo")

        Me.Close()
    End Sub

    Private Sub cmdNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCustomer.Click
        ' Stops with the shared access-rights message unless the customer-list right is granted.
        If gCustomers_CustomerList = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        With New frmCustomerDetails
            .mode = "Add"
            .ShowDialog()
        End With
    End Sub

    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccNo.KeyPress
        ' Character code 13 is Enter, which runs the same search as clicking Search. Every filter
        ' box has an identical handler.
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtCompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompanyName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtPostCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub txtAccNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccNo.GotFocus, txtAddress.GotFocus, txtCompanyName.GotFocus, txtLastName.GotFocus, txtFirstName.GotFocus, txtPostCode.GotFocus
        ' One handler serves all six filter boxes and records whichever box last took focus in the
        ' shared CtrlDisplayAt.
        CtrlDisplayAt = sender
    End Sub

    Private Sub cmdCustomerHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomerHistory.Click
        ' Requires the customer-payments right before opening the history form modally.
        If gCustomers_CustomerPayments = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        With New frmCustomerSalesPayments
            .ShowDialog()
        End With
    End Sub

End Class
