Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the promotions (Promotions_Master) and opens the editor their Type_Of_Promotion belongs
''' to: product discounts, bundles for a fixed price, or free/less-price products on purchase.
''' Delete removes the promotion with its detail rows.
''' </summary>
Public Class frmPromotionsList

    Dim str As String

    Private Sub frmPromotionsList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Promotion_Id,'' as SrNo,Promotion_Name,Type_Of_Promotion,Promotion_From,Promotion_To,Description FROM Promotions_Master Order By Promotion_From desc,Promotion_Name"
        FillGrid(str, grdPromotionsList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdPromotionsList.Clear()
        grdPromotionsList.Cols.Count = 7
        grdPromotionsList.Rows.Count = 2
        grdPromotionsList.Cols(0).Visible = False
        grdPromotionsList.Cols(1).Caption = "Sr.No."
        grdPromotionsList(1, 1) = 1
        grdPromotionsList.Cols(2).Caption = "Promotion"
        grdPromotionsList.Cols(3).Caption = "Type"
        grdPromotionsList.Cols(4).Caption = "From"
        grdPromotionsList.Cols(5).Caption = "To"
        grdPromotionsList.Cols(6).Caption = "Description"
    End Sub

    Private Sub OpenPromotion(ByVal PromotionType As String, ByVal Mode As String, ByVal ID As Long)
        Select Case PromotionType
            Case "Bundle For Fixed Price"
                Dim frm As New FrmPromoBundle1
                frm.Mode = Mode
                frm.SelectedID = ID
                frm.ShowDialog()
            Case "Free Less Price Products On Purchase"
                Dim frm As New FrmFreelessPriceProduct
                frm.Mode = Mode
                frm.SelectedID = ID
                frm.ShowDialog()
            Case Else
                Dim frm As New frmPromotionProductsDiscount
                frm.Mode = Mode
                frm.SelectedID = ID
                frm.ShowDialog()
        End Select
        IntializeGrids()
        FillGrid(str, grdPromotionsList, True, False)
    End Sub

    Private Sub btnAddDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDiscount.Click
        OpenPromotion("Discount on Product/s", "Add", 0)
    End Sub

    Private Sub btnAddBundle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBundle.Click
        OpenPromotion("Bundle For Fixed Price", "Add", 0)
    End Sub

    Private Sub btnAddFreeless_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFreeless.Click
        OpenPromotion("Free Less Price Products On Purchase", "Add", 0)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdPromotionsList.DoubleClick
        If grdPromotionsList.RowSel > 0 And Len(grdPromotionsList(grdPromotionsList.Row, 0)) > 0 Then
            OpenPromotion(getStringValue(grdPromotionsList(grdPromotionsList.Row, 3), True), "Modify", CLng(grdPromotionsList(grdPromotionsList.Row, 0)))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdPromotionsList.RowSel <= 0 Or Len(grdPromotionsList(grdPromotionsList.Row, 0)) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            For Each sql As String In New String() {"Delete from Promotions_Detail where Promotion_MasterID=@ID", "Delete from PromotionsBundle where Promotion_Id=@ID", _
                    "Delete from PromotionProducts where PromotionId=@ID", "Delete from PromotionBranchLinking where PromotionID=@ID", "Delete from Promotions_Master where Promotion_Id=@ID"}
                Dim cmd As New SqlCommand(sql)
                cmd.Parameters.AddWithValue("@ID", CLng(grdPromotionsList(grdPromotionsList.Row, 0)))
                ExecuteParameterised(cmd)
            Next
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdPromotionsList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmPromotionsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewPromotionsList = Nothing
    End Sub

End Class
