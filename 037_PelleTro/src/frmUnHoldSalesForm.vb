Public Class frmUnHoldSalesForm
    Dim Str As String
    Public SalesOrderRef As Long
    Public CallingForm As String
    Private Sub frmUnHoldSalesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call IntialiseGrid()
        Call FillGrid1()
    End Sub
    Private Sub IntialiseGrid()
        With Me.grdSales
            .Rows.Count = 2
            .Cols.Count = 5

            .Cols(1).Caption = "Sr.No."
            .Cols(1).Width = 50
            .Cols(1).AllowEditing = False
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            Dim i As Integer
            For i = Me.grdSales.Rows.Fixed To Me.grdSales.Rows.Count - 1
                Me.grdSales.Item(i, 1) = i
            Next

            .Cols(2).Caption = "Order Ref"
            .Cols(2).Width = 116
            .Cols(2).AllowEditing = False
        
            .Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .Cols(3).Caption = "Till No"
            .Cols(3).Width = 100
            .Cols(3).AllowEditing = False
            .Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .Cols(4).Caption = "Order Date Time"
            .Cols(4).Width = 164
            .Cols(4).AllowEditing = False
            .Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        End With

    End Sub
    Private Sub FillGrid1()
        ' CallingForm doubles as the OrderType filter, so it must be set before the form loads.
        ' Its quotes are doubled so the value stays inside the SQL literal.
        Str = "Select Sales_OrderID AS Id, '' AS SrNo, Sales_OrderID, TillNo, Sales_OrderDate from ViewUnHoldSalesOrder where OrderType='" & Replace(CallingForm, "'", "''") & "' Order By Sales_OrderDate Desc"
        Call IntialiseGrid()
        Call FillGrid(Str, Me.grdSales)
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If (Me.grdSales.RowSel > 0) And Len(Trim(Me.grdSales(Me.grdSales.RowSel, 2))) > 0 Then
            If MsgBox("Are you sure you want to delete the Order", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                ' CLng forces the id from column 0 to a number before it is joined into the
                ' statement.
                Conn.Execute("Delete from HoldSales_Dtl where Sales_OrderID=" & CLng(Me.grdSales(Me.grdSales.RowSel, 0)))
                Conn.Execute("Delete from HoldSales_Mst where Sales_OrderID=" & CLng(Me.grdSales(Me.grdSales.RowSel, 0)))
                Me.grdSales.RemoveItem(Me.grdSales.RowSel)
                MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            Else
                Exit Sub
            End If

            ' A count of 1 means only the header row is left, so no held orders remain.
            If Me.grdSales.Rows.Count = 1 Then Me.Close()
            Call IntialiseGrid()
            Call FillGrid(Str, Me.grdSales)
        End If
    End Sub

    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        If (Me.grdSales.RowSel > 0) And Len(Trim(Me.grdSales(Me.grdSales.RowSel, 2))) > 0 Then
            If MsgBox("Are you sure you want to delete all Orders", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                Dim i As Integer
                ' Row 0 is the header. Every data row is deleted whatever the selection; the
                ' selection check above only gates the button.
                For i = 1 To Me.grdSales.Rows.Count - 1
                    Conn.Execute("Delete from HoldSales_Dtl where Sales_OrderID=" & CLng(Me.grdSales(i, 0)))
                    Conn.Execute("Delete from HoldSales_Mst where Sales_OrderID=" & CLng(Me.grdSales(i, 0)))
                Next
                MsgBox("All Records Deleted Successfully", MsgBoxStyle.Information, AppTitle)
            Else
                Exit Sub
            End If
            Me.Close()
        End If
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' Column 0 holds the order id; only a positive id counts as a real order.
        If Me.grdSales(Me.grdSales.RowSel, 0) > 0 Then
            ' SalesOrderRef is set only here. If the form closes any other way it keeps its
            ' earlier value, which is 0 unless the caller set it.
            SalesOrderRef = Me.grdSales(Me.grdSales.RowSel, 0)
            Me.Close()
        End If
    End Sub
End Class
