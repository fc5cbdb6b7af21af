Imports System.ComponentModel

''' <summary>
''' Moves stock of a product from one location to another (MoveStockBetweenLocations: both locations' stock
''' and one 'Movement' row in Stock_Transactions) and lists the movements made.
''' </summary>
Public Class frmStockMovementList
    Private ProductCode As String = ""

    Private Sub frmStockMovementList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillLocationsCombo(cmbFromLocation)
        FillLocationsCombo(cmbToLocation)
        ParamFillCombo(cmbReason, "Select Reason from General_ReasonList where TableLinkedTo=@p0 order by Reason", frmStockMovementReasonList.ListName)
        FillMovements()
    End Sub

    Private Sub FillMovements()
        grdStockMovement.Rows.Count = 1
        grdStockMovement.Rows.Count = 2
        FillGrid("Select Top 5000 TransID,'',TransactionDate,CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),PickedLocation,DestinationLocation,Qty,Reference,UserID from Stock_Transactions where TransactionType='Movement' Order By TransID desc", grdStockMovement, True, False)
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

    Private Sub cmdMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMove.Click
        If ProductCode = "" Then
            MsgBox("Please enter the Product Code", MsgBoxStyle.Information, AppTitle)
            txtProductCode.Focus()
            Exit Sub
        End If
        Dim Qty As Decimal = getDecimalValue(txtQty.Text)
        If Qty <= 0 Then
            MsgBox("Please enter the quantity to move", MsgBoxStyle.Information, AppTitle)
            txtQty.Focus()
            Exit Sub
        End If
        If cmbFromLocation.Text = "" Or cmbToLocation.Text = "" Or cmbFromLocation.Text = cmbToLocation.Text Then
            MsgBox("Please select two different locations", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If getDecimalValue(ParamScalar("Select isNull(sum(Quantity),0) from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", ProductCode, cmbFromLocation.Text)) < Qty Then
            MsgBox("There is not enough stock of the product in " & cmbFromLocation.Text, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ParamExecute("Exec MoveStockBetweenLocations @p0,@p1,@p2,@p3,@p4,@p5", ProductCode, Qty, cmbFromLocation.Text, cmbToLocation.Text, gUserID, cmbReason.Text)
        ProductCode = ""
        txtProductCode.Text = ""
        lblDescription.Text = ""
        txtQty.Text = ""
        FillMovements()
        txtProductCode.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockMovementList_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewStockMovementList = Nothing
    End Sub

    Private Sub frmStockMovementList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
