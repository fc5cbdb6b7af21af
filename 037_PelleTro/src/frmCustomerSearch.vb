Option Explicit On

Public Class frmCustomerSearch

    Public searchstr As String
    Public SEARCHSTR1 As String
    Public CallingForm As Boolean
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
      
        Me.Close()
    End Sub

    Private Sub IntializeGrids()
        With grdCustomerSearch
            .Clear()
            .Cols.Count = 10
            .Rows.Count = 2
            .Cols(1).Caption = "Sr.No."
            .Cols(1).Width = 50
            .Cols(1).AllowEditing = False
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Dim lRow As Integer
            For lRow = .Rows.Fixed To .Rows.Count - 1
                .Item(lRow, 1) = lRow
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

    Private Sub frmCustomerSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call IntializeGrids()
        Call FillDefaults()
        SetFormColors(Me)

        If CallingForm = True Then
            cmdNewCustomer.Visible = True
            cmdSelectAll.Visible = False
            grdCustomerSearch.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

        End If
        txtAccNo.Focus()

    End Sub

    Private Sub FillDefaults()

        cmbTypeOfCustomer.Items.Clear()
        FillCombo(cmbTypeOfCustomer, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N'")

        txtAccNo.Focus()
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim oControl As Control
        For Each oControl In GroupBox1.Controls
            If TypeOf oControl Is System.Windows.Forms.TextBox Then
                oControl.Text = ""
            End If


        Next

        cmbTypeOfCustomer.SelectedIndex = -1
        Call IntializeGrids()

    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        Dim strSQL As String = "Select CUST_ID,'' as SrNo, CUSTOMER_ACNO,  Companyname, Companyname,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, Customer_Type from ViewGetCustomerDetails where 1=1"

        If txtAccNo.Text <> "" Then strSQL = strSQL & " and Customer_AcNo like '%" & FixQuotes(txtAccNo.Text) & "%'"
        If txtAddress.Text <> "" Then strSQL = strSQL & " and CUSTOMER_ADDRESS like '%" & FixQuotes(txtAddress.Text) & "%'"
        If txtCounty.Text <> "" Then strSQL = strSQL & " and Customer_County like '%" & FixQuotes(txtCounty.Text) & "%'"
        If txtFirstName.Text <> "" Then strSQL = strSQL & " and Customer_FirstName like '%" & FixQuotes(txtFirstName.Text) & "%'"
        If txtLastName.Text <> "" Then strSQL = strSQL & " and Customer_LastName like '%" & FixQuotes(txtLastName.Text) & "%'"
        If txtTown.Text <> "" Then strSQL = strSQL & " and Customer_Town like '%" & FixQuotes(txtTown.Text) & "%'"
        If txtMiddleName.Text <> "" Then strSQL = strSQL & " and Customer_MiddleName like '%" & FixQuotes(txtMiddleName.Text) & "%'"
        If txtPostCode.Text <> "" Then strSQL = strSQL & " and CUSTOMER_POSTCODE like '%" & FixQuotes(txtPostCode.Text) & "%'"
        If txtCounty.Text <> "" Then strSQL = strSQL & " and Customer_County like '%" & FixQuotes(txtCounty.Text) & "%'"
     
        If cmbTypeOfCustomer.Text <> "" Then strSQL = strSQL & " and Customer_Type= '" & FixQuotes(cmbTypeOfCustomer.Text) & "'"
        If txtCompanyName.Text <> "" Then strSQL = strSQL & " and companyname like '%" & FixQuotes(txtCompanyName.Text) & "%'"

        Call IntializeGrids()

        strSQL = strSQL & " Order by Customer_FirstName "

        FillGrid(strSQL, grdCustomerSearch)

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        If CallingForm = True Then
            SEARCHSTR1 = grdCustomerSearch(grdCustomerSearch.RowSel, 2)
            searchstr = grdCustomerSearch(grdCustomerSearch.RowSel, 0)
            Me.Close()
            Exit Sub
        End If

        For i As Integer = 1 To grdCustomerSearch.Rows.Count - 1
            If grdCustomerSearch.Rows(i).Selected = True And Len(grdCustomerSearch.Item(i, 0)) > 0 Then
                If searchstr = "" Then
                    searchstr = "'" & grdCustomerSearch.Item(i, 0) & "'"
                    SEARCHSTR1 = grdCustomerSearch.Item(i, 2)
                Else
                    searchstr = searchstr & ",'" & grdCustomerSearch.Item(i, 0) & "'"
                    SEARCHSTR1 = grdCustomerSearch.Item(i, 2)
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click


        For i As Integer = 1 To grdCustomerSearch.Rows.Count - 1
            If Len(grdCustomerSearch.Item(i, 0)) > 0 Then
                If searchstr = "" Then
                    searchstr = "'" & grdCustomerSearch.Item(i, 0) & "'"
                Else
                    searchstr = searchstr & ",'" & grdCustomerSearch.Item(i, 0) & "'"
                End If
            End If
        Next
        Me.Close()

    End Sub

    Private Sub txtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccNo.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If
    End Sub

    Private Sub txtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If
    End Sub

    Private Sub txtCounty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCounty.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub txtMiddleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub txtPostCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostCode.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub txtTown_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTown.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub cmbTypeOfCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTypeOfCustomer.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub cmdNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCustomer.Click

        Dim frm As New frmCustomerDetails
        frm.mode = "Add"
        frm.ShowDialog()

    End Sub

    Private Sub txtCompanyName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCompanyName.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Call cmdSearch_Click(Me, e)

        End If

    End Sub

    Private Sub frmCustomerSearch_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtAccNo.Focus()
    End Sub
End Class
