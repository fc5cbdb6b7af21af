' Lets the user look up customers by filling any of several search boxes, turning the filled boxes
' into one SQL filter on ViewGetCustomerDetails and showing the matches in a ten-column grid
' sorted by company name. Pressing Enter in a search box runs the same search as the Search
' button. Select stores the chosen row's column 0 value in SearchStr and, with resilience and a
' head-office setting, opens that customer in a details form. Other buttons add, update or show
' payment history for the current grid row. IntializeGrids wipes and rebuilds the grid, so it runs
' before every fill and on clear.
Imports C1.Win.C1FlexGrid

Public Class frmSalesCustomerSearch
    ''' <summary>
    ''' Result for the caller to read after the form closes; only cmdSelect_Click sets it, so it
    ''' stays Nothing if the form is closed any other way.
    ''' </summary>
    Public SearchStr As String

    Private Sub IntializeGrids()
        grdCustomerSearch.Clear()
        ' Ten columns including column 0, which gets no caption here; two rows give a header row
        ' plus one blank data row, so the grid never looks empty before a search.
        grdCustomerSearch.Cols.Count = 10
        grdCustomerSearch.Rows.Count = 2
        grdCustomerSearch.Cols(1).Caption = "Sr.No."
        grdCustomerSearch.Cols(1).Width = 50
        grdCustomerSearch.Cols(1).AllowEditing = False
        grdCustomerSearch.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        Dim LoopVar As Integer
        ' With the usual single fixed row, this loop numbers only row 1, the blank placeholder
        ' row.
        For LoopVar = grdCustomerSearch.Rows.Fixed To grdCustomerSearch.Rows.Count - 1
            grdCustomerSearch(LoopVar, 1) = LoopVar
        Next

        grdCustomerSearch.Cols(2).Caption = "Acc No."
        grdCustomerSearch.Cols(2).Width = 75
        grdCustomerSearch.Cols(2).AllowEditing = False
        grdCustomerSearch.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(3).Caption = "Customer Name"
        grdCustomerSearch.Cols(3).Width = 125
        grdCustomerSearch.Cols(3).AllowEditing = False
        grdCustomerSearch.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(4).Caption = "Company Name"
        grdCustomerSearch.Cols(4).Width = 115
        grdCustomerSearch.Cols(4).AllowEditing = False
        grdCustomerSearch.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(5).Caption = "Address"
        grdCustomerSearch.Cols(5).Width = 100
        grdCustomerSearch.Cols(5).AllowEditing = False
        grdCustomerSearch.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(6).Caption = "Town"
        grdCustomerSearch.Cols(6).Width = 70
        grdCustomerSearch.Cols(6).AllowEditing = False
        grdCustomerSearch.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(7).Caption = "County"
        grdCustomerSearch.Cols(7).Width = 70
        grdCustomerSearch.Cols(7).AllowEditing = False
        grdCustomerSearch.Cols(7).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(8).Caption = "Post Code"
        grdCustomerSearch.Cols(8).Width = 70
        grdCustomerSearch.Cols(8).AllowEditing = False
        grdCustomerSearch.Cols(8).TextAlign = TextAlignEnum.LeftCenter

        grdCustomerSearch.Cols(9).Caption = "Type Of Customer"
        grdCustomerSearch.Cols(9).Width = 75
        grdCustomerSearch.Cols(9).AllowEditing = False
        grdCustomerSearch.Cols(9).TextAlign = TextAlignEnum.LeftCenter

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Scaling runs only when ScreenResolution is not 1. The Update Customer button's visibility is
    ''' changed only when HasResilience is True; otherwise it keeps its designer setting.
    ''' </summary>
    Private Sub frmSalesCustomerSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IntializeGrids()
        If ScreenResolution <> 1 Then
            Dim objResolution As New Resolution.SResolution
            objResolution.ScreenResoultion(Me, 591, 788, 0.7)
        End If
        If HasResilience = True Then
            If AddCustomerFromTill = "Yes" Then
                cmdUpdateCustomer.Visible = True
            Else
                cmdUpdateCustomer.Visible = False
            End If

        End If
        ' The barcode box appears only for loyalty setups; when hidden it stays empty, so
        ' cmdSearch_Click skips the barcode filter.
        If HasLoyalty = "Yes" Then
            setcontrol_VisibleStatus(lblBarcode, True)
            setcontrol_VisibleStatus(txtBarcode, True)
        Else
            setcontrol_VisibleStatus(lblBarcode, False)
            setcontrol_VisibleStatus(txtBarcode, False)
        End If
        SetFormColors(Me)
    End Sub

    ''' <summary>
    ''' Fires on every activation, including the return from the dialogs this form opens, so the
    ''' cursor goes back to the account number box each time.
    ''' </summary>
    Private Sub frmSalesCustomerSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtAccNo.Focus()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim strSearch As String
        ' The select list has ten fields, the same count as the grid's columns, with the account
        ' number both first and third. "where 1=1" lets each filter below be appended as " and
        ' ..." whatever number of boxes are filled.
        strSearch = "Select CUSTOMER_ACNO,'' as SrNo, CUSTOMER_ACNO,  Companyname c, " & _
                    "Companyname,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, Customer_Type from ViewGetCustomerDetails where 1=1"

        ' Each non-empty box adds a contains-style LIKE filter, and empty boxes add nothing, so an
        ' all-empty search returns every row of the view. Example: account "12" and post code "AB"
        ' give "where 1=1 and Customer_AcNo like '%12%' and CUSTOMER_POSTCODE like '%AB%' Order by
        ' companyname".
        If txtAccNo.Text <> "" Then
            strSearch = strSearch & " and Customer_AcNo like '%" & FixQuotes(txtAccNo.Text) & "%'"
        End If

        If txtAddress.Text <> "" Then
            strSearch = strSearch & " and CUSTOMER_ADDRESS like '%" & FixQuotes(txtAddress.Text) & "%'"
        End If

        ' The first and last name filters use view columns that are not in the select list, so
        ' names filter rows without being shown.
        If txtFirstName.Text <> "" Then
            strSearch = strSearch & " and Customer_FirstName like '%" & FixQuotes(txtFirstName.Text) & "%'"
        End If

        If txtLastName.Text <> "" Then
            strSearch = strSearch & " and Customer_LastName like '%" & FixQuotes(txtLastName.Text) & "%'"
        End If
        If txtPostCode.Text <> "" Then
            strSearch = strSearch & " and CUSTOMER_POSTCODE like '%" & FixQuotes(txtPostCode.Text) & "%'"
        End If
        If txtCompanyName.Text <> "" Then
            strSearch = strSearch & " and companyname like '%" & FixQuotes(txtCompanyName.Text) & "%'"
        End If
        ' The barcode is checked against Customers before searching. If it matches nothing, the
        ' search stops with a message and the grid keeps its previous results.
        If txtBarcode.Text <> "" Then
            Dim dt As DataTable
            dt = LoadDataTable("Select * from Customers where LoyaltyBarcode='" & FixQuotes(txtBarcode.Text) & "'")
            If dt.Rows.Count = 0 Then
                DialogScreen("Loyalty Barcode doesn't exist")
                txtBarcode.Focus()
                Exit Sub
            Else
                strSearch = strSearch & " and Customer_AcNo in (Select Customer_AcNo from Customers where LoyaltyBarcode='" & FixQuotes(txtBarcode.Text) & "')"
            End If
            dt.Dispose()
        End If
        ' Reset just before filling so old rows are removed only when a new query is about to run.
        IntializeGrids()
        strSearch = strSearch & " Order by companyname "
        ' With resilience the grid is filled through the HODBSETTINGS connection; otherwise an
        ' empty string is passed instead.
        If HasResilience Then
            FillGrid(strSearch, grdCustomerSearch, HODBSETTINGS)
        Else
            FillGrid(strSearch, grdCustomerSearch, "")
        End If

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        txtAccNo.Text = ""
        txtAddress.Text = ""
        txtCompanyName.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtPostCode.Text = ""
        txtBarcode.Text = ""
        ' IntializeGrids below sets the row count to 2 again.
        grdCustomerSearch.Rows.Count = 2
        IntializeGrids()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' Column 0 of the selection row becomes the result and is also the key for the pop-up
        ' notes check.
        SearchStr = grdCustomerSearch(grdCustomerSearch.RowSel, 0)
        CheckPopUpNotesForCustomerAcNo("Customers", grdCustomerSearch(grdCustomerSearch.RowSel, 0), "Customer_AcNo")
        ' The head-office lookup uses column 2 of the current row to find CUST_ID. The details
        ' form is initialised before mode and SelectedID are set. FillRecord and
        ' AddRecordfromSearchScreen run only if the account exists there.
        If HasResilience = True And HODBSETTINGS <> "" Then
            Dim objDt As DataTable
            Dim objModCustomerDetail As frmCustomerDetails
            objModCustomerDetail = New frmCustomerDetails
            objDt = LoadDataTable_otherdb("Select CUST_ID from Customers where Customer_AcNo='" & FixQuotes(grdCustomerSearch(grdCustomerSearch.Row, 2)) & "'", HODBSETTINGS)
            VerifyCustomerTypes()
            Call objModCustomerDetail.IntialiseAdd()
            objModCustomerDetail.mode = "Modify"
            If objDt.Rows.Count > 0 Then
                objModCustomerDetail.SelectedID = objDt.Rows(0).Item(0)
                objModCustomerDetail.FillRecord()
                objModCustomerDetail.AddRecordfromSearchScreen()
            End If
        End If
        ' Reached on every path, so Select always closes the form, whether or not a details lookup
        ' happened.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs the customer-list right. The form type comes from OpticalCustomer, and after the
    ''' dialog closes, the account number it reports goes into the search box and the search reruns.
    ''' Any other boxes still filled also keep filtering that search.
    ''' </summary>
    Private Sub cmdNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCustomer.Click
        If gCustomers_CustomerList = False Then

            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub

        Else
            If OpticalCustomer = True Then
                Dim objcust As New frmCustomerDetails_New
                objcust.mode = "Add"
                objcust.ShowDialog()
                txtAccNo.Text = objcust.CustomerAccNumber
            Else
                Dim objcust As New frmCustomerDetails
                objcust.mode = "Add"
                objcust.ShowDialog()
                txtAccNo.Text = objcust.CustomerAccNumber
            End If
            cmdSearch_Click(Me, e)
        End If
    End Sub


    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccNo.KeyPress
        ' Character code 13 is Enter. The account number is stripped of swipe-card characters
        ' before searching, so a card swipe ending in Enter searches by the cleaned number.
        If Asc(e.KeyChar) = 13 Then
            txtAccNo.Text = RemoveSwipeCardSpecialCharacters(txtAccNo.Text)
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

    ''' <summary>
    ''' One handler for all seven search boxes; it keeps the box that last got focus in the shared
    ''' CtrlDisplayAt variable.
    ''' </summary>
    Private Sub txtAccNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccNo.GotFocus, txtFirstName.GotFocus, txtLastName.GotFocus, txtAddress.GotFocus, txtCompanyName.GotFocus, txtPostCode.GotFocus, txtBarcode.GotFocus
        CtrlDisplayAt = sender
    End Sub

    ''' <summary>
    ''' Needs the customer-payments right. The current row's column 3 and column 2 values are passed
    ''' to the payments form before it is shown.
    ''' </summary>
    Private Sub cmdCustomerHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomerHistory.Click
        If gCustomers_CustomerPayments = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim objcustomerpayments As New frmCustomerSalesPayments
        objcustomerpayments.FillInvoiceDetails(grdCustomerSearch(grdCustomerSearch.Row, 3), grdCustomerSearch(grdCustomerSearch.Row, 2))
        objcustomerpayments.ShowDialog()
    End Sub

    Private Sub cmdUpdateCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCustomer.Click
        Try
            ' Exits when the selected row has no account number in column 2, for example the blank
            ' placeholder row before a search.
            If Len(grdCustomerSearch(grdCustomerSearch.RowSel, 2)) = 0 Then Exit Sub
            ' The optical form always looks up CUST_ID in the local database. The standard form
            ' uses the head-office connection when HasResilience is set. If no customer matches,
            ' Rows(0) raises an exception, and the Catch shows it as a message box.
            If OpticalCustomer = True Then
                Dim objcust As New frmCustomerDetails_New
                Dim objDt As DataTable = LoadDataTable("Select CUST_ID from Customers where Customer_AcNo='" & FixQuotes(grdCustomerSearch(grdCustomerSearch.Row, 2)) & "'")
                objcust.mode = "Modify"
                objcust.SelectedID = objDt.Rows(0).Item(0)
                objcust.ShowDialog()
            Else
                Dim objcust As New frmCustomerDetails
                Dim objDt As DataTable
                If HasResilience Then
                    objDt = LoadDataTable_otherdb("Select CUST_ID from Customers where Customer_AcNo='" & FixQuotes(grdCustomerSearch(grdCustomerSearch.Row, 2)) & "'", HODBSETTINGS)
                Else
                    objDt = LoadDataTable("Select CUST_ID from Customers where Customer_AcNo='" & FixQuotes(grdCustomerSearch(grdCustomerSearch.Row, 2)) & "'")
                End If

                objcust.mode = "Modify"
                objcust.SelectedID = objDt.Rows(0).Item(0)
                objcust.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub txtBarcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged

    End Sub

    Private Sub txtBarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarcode.KeyPress
        ' Line breaks are removed from the scanned barcode before searching; the Search button
        ' itself is passed as sender, though cmdSearch_Click does not use it.
        If Asc(e.KeyChar) = 13 Then
            txtBarcode.Text = Removenewline(txtBarcode.Text)
            Call cmdSearch_Click(cmdSearch, e)
        End If
    End Sub

    Private Sub txtCompanyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged

    End Sub
End Class
