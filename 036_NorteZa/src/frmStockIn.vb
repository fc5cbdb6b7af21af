Imports System.ComponentModel

''' <summary>
''' Stock taken in without a supplier's delivery: the quantity is added at the location ('Stock In', the
''' notes as its reference) and the stock-ins are listed.
''' </summary>
Public Class frmStockIn
    ''' <summary>
    ''' Set by frmStockInV1: the stock taken in keeps its expiry date.
    ''' </summary>
    Protected WithExpiry As Boolean = False
    Private ProductCode As String = ""

    Private Sub frmStockIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblExpiryCaption.Visible = WithExpiry
        dtpExpiryDate.Visible = WithExpiry
        FillLocationsCombo(cmbLocation)
        FillStockIn()
    End Sub

    Private Sub FillStockIn()
        grdStockIn.Rows.Count = 1
        grdStockIn.Rows.Count = 2
        FillGrid("Select Top 5000 TransID,'',TransactionDate,CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),Qty,PickedLocation,Reference,UserID from Stock_Transactions where TransactionType='Stock In' Order By TransID desc", grdStockIn, True, False)
    End Sub

    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Dim Product As DataRow = ProductByCode(txtProductCode.Text)
        If Product Is Nothing Then
            ProductCode = ""
            lblDescription.Text = ""
            MsgBox("Product Code doesn't exist", MsgBoxStyle.Information, AppTitle)
        Else
            ProductCode = Product(0) & ""
            lblDescription.Text = Product(1) & ""
            txtQty.Focus()
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        onlyNumbers(txtQty, e, False, True)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ProductCode = "" Or getDecimalValue(txtQty.Text) <= 0 Then
            MsgBox("Please enter the Product Code and the quantity", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        AddOrDeductStock(ProductCode, getDecimalValue(txtQty.Text), cmbLocation.Text, "Stock In", txtNotes.Text)
        If WithExpiry Then ParamExecute("Update Product_StockList set Expiry_Date=@p0 where CentralProductCode=@p1 and Location_Code=@p2", dtpExpiryDate.Value.Date, ProductCode, cmbLocation.Text)
        ProductCode = ""
        txtProductCode.Text = ""
        lblDescription.Text = ""
        txtQty.Text = ""
        txtNotes.Text = ""
        FillStockIn()
        txtProductCode.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockIn_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewStockInList = Nothing
    End Sub

    Private Sub frmStockIn_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
