' Shows a customer's main details and the extra addresses stored for that customer in
' Customer_MultipleAddresses, lets the user edit or add one, and hands a chosen address back
' through the public g-prefixed fields. The caller sets ConnectionStr and gSelectedCustomerID
' before showing the form. Load fills the labels and the grid. Double-clicking a row loads it into
' the text boxes and sets SelectedID, which Save uses to choose between updating that row and
' inserting a new one. Select copies the row's address, phone and extension into the public fields
' and closes the form.
Imports ADODB
Imports C1.Win.C1FlexGrid
Public Class frmMultipleAddresses
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Key of the row last loaded by a double-click or Select. While it matches no row, for example
    ''' 0 before any pick, Save inserts instead of updating.
    ''' </summary>
    Private SelectedID As Integer
    Public gSelectedCustomerID As Integer
    Public ConnectionStr As String
    Public gSelectedAddressID As Integer
    Public gSelectedAddress As String
    Public gSelectedPhone As String
    Public gSelectedExt As String

#Region " Windows Form Designer generated code "

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

#End Region

    Private Sub frmMultipleAddresses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Conn.State = ObjectStateEnum.adStateClosed Then OpenConnection1(ConnectionStr)
        ' With no customer id above zero, the labels and grid stay empty and Save has no customer
        ' to attach rows to.
        If gSelectedCustomerID > 0 Then
            Dim rs As New Recordset
            rs = FetchRs("Select * from Customers where CustId=" & gSelectedCustomerID)
            If rs.EOF = False Then
                lblName.Text = Convert.ToString(rs.Fields("CompanyName").Value)
                lblAddress.Text = Convert.ToString(rs.Fields("Address").Value)
                lblCity.Text = Convert.ToString(rs.Fields("City").Value)
                lblPostCode.Text = Convert.ToString(rs.Fields("ZipCode").Value)
            End If
            rs.Close()
            FillCustomerGrid()
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim rs As Recordset = Nothing
        Try
            rs = New Recordset
            rs = FetchRs("Select * from Customer_MultipleAddresses where CustAddrID=" & SelectedID)
            ' EOF means SelectedID matched nothing, so a new row is added with its key from
            ' GetMaxID.
            If rs.EOF = True Then
                rs.AddNew()
                rs.Fields("CustAddrID").Value = CDec(GetMaxID("Customer_MultipleAddresses"))
            End If
            ' These fields are written for both new and existing rows, and Update commits either
            ' case.
            rs.Fields("CustomerID").Value = gSelectedCustomerID
            rs.Fields("CustomerAddress").Value = TAddress.Text
            rs.Fields("City").Value = TCity.Text
            rs.Fields("PostCode").Value = TZipCode.Text
            rs.Fields("Telephone").Value = Tphone.Text
            rs.Fields("Extension").Value = Textension.Text
            rs.Update()
            rs.Close()
            FillCustomerGrid()
        Catch
            MsgBox("Error in saving Details," & Err.Description, MsgBoxStyle.Information, "Hospitality")
            ' rs may still be open or Nothing at this point, so it goes through CloseRecordset
            ' rather than Close.
            CloseRecordset(rs)
        End Try
    End Sub
    Private Sub FillCustomerGrid()
        ' Dropping to 1 row and then back to 2 clears old data and leaves the header plus one
        ' blank row before FillGrid refills the grid.
        grdCustomers.Rows.Count = 1 : grdCustomers.Rows.Count = 2
        ' Column 0 holds CustAddrID, which double-click and Select read back. SrNo is a blank
        ' placeholder column, and line feeds in the address become commas so it fits on one grid
        ' line.
        FillGrid("Select CustAddrID,'' as SrNo,replace(customerAddress,char(10),','),City,PostCode,Telephone,Extension from Customer_MultipleAddresses where CustomerID=" & gSelectedCustomerID, grdCustomers)
    End Sub

    Private Sub grdCustomers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCustomers.DoubleClick
        ' The header or a blank row has no id, and this check stops a null from reaching the
        ' numeric comparison.
        If grdCustomers(grdCustomers.Row, 0) Is Nothing Then Exit Sub
        If grdCustomers(grdCustomers.Row, 0) > 0 Then
            Dim rs As New Recordset
            ' Remembering the id makes the next Save update this row rather than insert a copy.
            SelectedID = grdCustomers.Item(grdCustomers.Row, 0)
            rs = FetchRs("Select * from Customer_MultipleAddresses where CustAddrID=" & SelectedID)
            If rs.EOF Then
                rs.Close()
                Exit Sub
            Else
                TAddress.Text = rs.Fields("CustomerAddress").Value
                TCity.Text = rs.Fields("City").Value
                TZipCode.Text = rs.Fields("PostCode").Value
                Tphone.Text = rs.Fields("Telephone").Value
                Textension.Text = rs.Fields("Extension").Value
            End If
            rs.Close()
        End If
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If grdCustomers(grdCustomers.Row, 0) Is Nothing Then Exit Sub
        If grdCustomers(grdCustomers.Row, 0) > 0 Then
            gSelectedAddressID = grdCustomers.Item(grdCustomers.Row, 0)
            Dim rs As New Recordset
            SelectedID = grdCustomers.Item(grdCustomers.Row, 0)
            rs = FetchRs("Select * from Customer_MultipleAddresses where CustAddrID=" & SelectedID)
            If rs.EOF Then
                rs.Close()
                Exit Sub
            Else
                ' Address, city and post code are joined with CR LF into one multi-line string for
                ' the caller.
                gSelectedAddress = rs.Fields("CustomerAddress").Value & vbCrLf & rs.Fields("City").Value & vbCrLf & rs.Fields("PostCode").Value
                gSelectedPhone = rs.Fields("Telephone").Value
                gSelectedExt = rs.Fields("Extension").Value
            End If
            rs.Close()
            Me.Close()
        End If
        ' The value is still 0 only when no row with an id was picked, so the user is prompted.
        If gSelectedAddressID = 0 Then
            MsgBox("Please select the Address Row", MsgBoxStyle.Information, "Hopsitality")
        End If
    End Sub
End Class
