Imports System.ComponentModel

''' <summary>
''' The stock requests: a request received puts its quantities into stock at the shop floor ('Stock
''' Request', the request as reference); a request not yet received can be cancelled.
''' </summary>
Public Class frmStockRequestLists

    Private Sub frmStockRequestLists_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillRequests()
    End Sub

    Private Sub FillRequests()
        grdRequests.Rows.Count = 1
        grdRequests.Rows.Count = 2
        FillGrid("Select Top 5000 Request_Ref,'',Request_Ref,Request_Date,Request_From,Status,Requested_By,Notes from Stock_Request_Mst Order By Request_ID desc", grdRequests, True, False)
        grdRequestLines.Rows.Count = 1
    End Sub

    Private Function SelectedRequest() As String
        If grdRequests.RowSel < 1 Then Return ""
        Return grdRequests(grdRequests.RowSel, 0) & ""
    End Function

    Private Sub grdRequests_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRequests.RowColChange
        grdRequestLines.Rows.Count = 1
        If SelectedRequest() = "" Then Exit Sub
        grdRequestLines.Rows.Count = 2
        ParamFillGrid("Select '','',CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode),Requested_Qty from Stock_Request_Dtl where Request_Ref=@p0", grdRequestLines, SelectedRequest())
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        openForm(NewMainScreen, "BranchRequestEntry")
    End Sub

    Private Sub btnReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceive.Click
        Dim Ref As String = SelectedRequest()
        If Ref = "" Then Exit Sub
        If grdRequests(grdRequests.RowSel, 5) & "" <> "Requested" Then
            MsgBox("The request is " & grdRequests(grdRequests.RowSel, 5), MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim Location As String = ParamScalar("Select Location_Code from Locations_Master where Is_Deleted='N' Order By case when ShopFloor='Y' then 0 else 1 end,Location_Code") & ""
        Dim dt As DataTable = ParamTable("Select CentralProductCode,Requested_Qty from Stock_Request_Dtl where Request_Ref=@p0", Ref)
        For Each Line As DataRow In dt.Rows
            AddOrDeductStock(Line(0) & "", getDecimalValue(Line(1)), Location, "Stock Request", Ref)
        Next
        dt.Dispose()
        ParamExecute("Update Stock_Request_Mst set Status='Received' where Request_Ref=@p0", Ref)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        FillRequests()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Ref As String = SelectedRequest()
        If Ref = "" OrElse grdRequests(grdRequests.RowSel, 5) & "" <> "Requested" Then Exit Sub
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ParamExecute("Update Stock_Request_Mst set Status='Cancelled' where Request_Ref=@p0", Ref)
            FillRequests()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockRequestLists_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewStockRequestLists = Nothing
    End Sub

    Private Sub frmStockRequestLists_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
