Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the category panel with the hot (non-weighed) product categories.
    ''' </summary>
    Private Sub LoadOriginalCategories()
        If dtOriginalCategories Is Nothing Then
            dtOriginalCategories = LoadDataTable("Select * from Product_Categories_Level1 where IsProduct=1 " &
        "and Is_Deleted='N' and Category_ID1 in (Select distinct Category_ID1 from Product_Master where " &
        "HotProduct=1 and isNull(WeighProduct,0)=0 and is_Deleted='N') order by Category_Name1")
        End If
        LoadPanel_datatable(pnlCategory_1.Height, pnlCategory_2.Width, dtOriginalCategories, pnlCategory_2, "Category")
        LoadSubCategories()
        ' The weighing group is sent back so the normal category panel shows.
        Me.grpWeighingScale.SendToBack()
    End Sub

    ''' <summary>
    ''' Fills the category panel with the categories of weighed products.
    ''' </summary>
    Private Sub LoadWeighingscaleCategories()
        LoadPanel_datatable(pnlCategory_1.Height, pnlCategory_2.Width, dtWeighingScaleCategories, pnlCategory_2, "Category")
        LoadSubCategories()
    End Sub

    Private Sub REFRESHLOYALTYDISC()
        'Loyalty 20122014
        Dim LineDiscountAmountAfterOverAll As Decimal
        Dim OverallDiscPer As Double
        If HasLoyalty = "Yes" And LoyaltyDiscVal > 0 And lblProducts_OverallDiscount.Tag = "Loyalty Discount" Then
            LineDiscountAmountAfterOverAll = getDecimalValue(lblProductsTotal.Text) - getDecimalValue(lblProducts_LineDiscount.Text)
            If LineDiscountAmountAfterOverAll > 0 Then
                OverallDiscPer = (LoyaltyDiscVal / LineDiscountAmountAfterOverAll) * 100
                lblProducts_OverallDiscount.Text = Format(OverallDiscPer, "0.0000")
                lblProductsNett.Text = Format(LineDiscountAmountAfterOverAll - ((LineDiscountAmountAfterOverAll * OverallDiscPer) / 100), "0.00")
                UserEntered_Products_OverallDisc = True
                UpdateNettAmount()
            Else
                lblProducts_OverallDiscount.Text = "0.00"
                lblProducts_OverallDiscount.Tag = ""
            End If
            txtProductCode.Focus()
        End If
    End Sub

End Class
