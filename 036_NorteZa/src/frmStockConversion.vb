Imports System.ComponentModel

''' <summary>
''' Production: a quantity of one product is turned into a quantity of another at a location (the first
''' deducted, the second added, both as 'Conversion' under one reference), and the conversions are listed.
''' </summary>
Public Class frmStockConversion
    Private FromCode As String = ""
    Private ToCode As String = ""

    Private Sub frmStockConversion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillLocationsCombo(cmbLocation)
        FillConversions()
    End Sub

    Private Sub FillConversions()
        grdConversions.Rows.Count = 1
        grdConversions.Rows.Count = 2
        FillGrid("Select Top 5000 TransID,'',TransactionDate,Reference,CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),Qty,PickedLocation from Stock_Transactions where TransactionType='Conversion' Order By TransID desc", grdConversions, True, False)
    End Sub

    Private Sub txtFromProduct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromProduct.KeyPress, txtToProduct.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Dim Box As TextBox = CType(sender, TextBox)
        Dim Product As DataRow = ProductByCode(Box.Text)
        Dim Code As String = "", Description As String = ""
        If Product Is Nothing Then
            MsgBox("Product Code doesn't exist", MsgBoxStyle.Information, AppTitle)
        Else
            Code = Product(0) & ""
            Description = Product(1) & ""
        End If
        If Box Is txtFromProduct Then
            FromCode = Code
            lblFromDescription.Text = Description
            If Code <> "" Then txtFromQty.Focus()
        Else
            ToCode = Code
            lblToDescription.Text = Description
            If Code <> "" Then txtToQty.Focus()
        End If
    End Sub

    Private Sub txtFromQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFromQty.KeyPress, txtToQty.KeyPress
        onlyNumbers(CType(sender, TextBox), e, False, True)
    End Sub

    Private Sub cmdConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConvert.Click
        If FromCode = "" Or ToCode = "" Then
            MsgBox("Please enter both products", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If getDecimalValue(txtFromQty.Text) <= 0 Or getDecimalValue(txtToQty.Text) <= 0 Then
            MsgBox("Please enter both quantities", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim Ref As String = gBranchCode & "/CONV/" & Format(Now, "yyyyMMddHHmmss")
        AddOrDeductStock(FromCode, -getDecimalValue(txtFromQty.Text), cmbLocation.Text, "Conversion", Ref)
        AddOrDeductStock(ToCode, getDecimalValue(txtToQty.Text), cmbLocation.Text, "Conversion", Ref)
        FromCode = "" : ToCode = ""
        txtFromProduct.Text = "" : txtToProduct.Text = "" : txtFromQty.Text = "" : txtToQty.Text = ""
        lblFromDescription.Text = "" : lblToDescription.Text = ""
        FillConversions()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockConversion_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewStockConversionList = Nothing
    End Sub

    Private Sub frmStockConversion_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
