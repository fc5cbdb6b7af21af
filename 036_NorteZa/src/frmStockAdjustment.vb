Option Explicit On
Public Class frmStockAdjustment
    Dim str As String
    ''' <summary>
    ''' Setup runs in order: apply colours, reset the grid, hide the stock column if required, show
    ''' or hide the stock-take button, then load the first 100 products by central code.
    ''' </summary>
    Private Sub frmStockAdjustment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
        IntializeGrids()

        If gDisableViewingCurrentstocks Then
            ' Both Visible and a zero Width are set, so column 4 is hidden when current stock
            ' viewing is disabled.
            grdProductsList.Cols(4).Visible = False
            grdProductsList.Cols(4).Width = 0
        End If

      
        If HASSTOCKTAKEV2 = "Yes" Then
            cmdStockTake.Visible = True
        Else
            cmdStockTake.Visible = False
        End If

        str = "Select top 100  * from View_ProductListForStockAdjustment Order By Central_Product_Code "
        FillGrid(str, grdProductsList, True, False)

    End Sub
    Private Sub IntializeGrids()
        ' Setting the row count to 1 and then 2 drops every data row and leaves the header plus
        ' one empty row, so the next FillGrid starts from a clean grid.
        grdProductsList.Rows.Count = 1
        grdProductsList.Rows.Count = 2
    End Sub

    Private Sub frmStockAdjustment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared NewStockAdjustment reference when this form closes.
        NewStockAdjustment = Nothing
    End Sub
    Private Sub showSearch()

        Dim oForm As New frmProductSearch
        oForm.ShowDialog()

        ' An empty SearchStr leaves the grid as it was; only a non-empty result replaces its
        ' contents.
        If Not oForm.SearchStr = "" Then
            IntializeGrids()
            ' SearchStr is placed straight inside the IN (...) clause, so it must already be a
            ' comma-separated list of codes in SQL form.
            str = "Select * from View_ProductListForStockAdjustment where Central_Product_Code in (" & oForm.SearchStr & ")  Order By Central_Product_Code "
            FillGrid(str, grdProductsList, True, False)
        End If
        oForm.Dispose()

    End Sub
    Private Sub cmdAdjustmentByBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdjustmentByBarCode.Click
        If ManageExpiryDates = "Yes" Then
            Dim oForm As New frmStockUpdateExpiry
            oForm.ShowDialog()
        Else
            Dim oForm As New frmStockUpdate
            oForm.ShowDialog()
        End If

        ' After the barcode update form closes, the first 100 products are reloaded so the grid
        ' shows the changed quantities.
        str = "Select top 100  * from View_ProductListForStockAdjustment Order By Central_Product_Code "
        FillGrid(str, grdProductsList, True, True)
    End Sub
    Private Sub cmdUploadHHT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUploadHHT.Click

        Dim oForm As New frmImport_SamsungTRNS
        oForm.ShowDialog()
    End Sub
    Private Sub cmdStockTake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStockTake.Click
        Dim oForm As New frmStockTakeNew
        oForm.ShowDialog()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' RowSel must be above 0 because row 0 is the header row; column 2 holds the product code
        ' and column 3 its description.
        If grdProductsList.RowSel > 0 Then
            Dim oForm As New frmStockAdjsutmentLocations
            oForm.SelectedCode = grdProductsList.Item(grdProductsList.RowSel, 2)
            oForm.Description = grdProductsList.Item(grdProductsList.RowSel, 3)
            oForm.ShowDialog()
            oForm.Dispose()
            IntializeGrids()
            str = "Select top 100 * from View_ProductListForStockAdjustment Order By Central_Product_Code "
            FillGrid(str, grdProductsList, True, True)
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        showSearch()
    End Sub

    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        IntializeGrids()
        ' Unlike the other loads, this query has no TOP limit and returns every product in the
        ' view.
        str = "Select * from View_ProductListForStockAdjustment Order By Central_Product_Code "
        FillGrid(str, grdProductsList, True, True)
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        If (MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes) Then
            Me.Close()
        End If
    End Sub
    Private Sub ResizeColumnsWidth()
        ' Each width is a fraction of the grid width, and the fractions add up to 0.95; for a
        ' 1000-pixel grid the columns get 50, 100, 200 and then 120 for each of columns 4 to 8.
        grdProductsList.Cols(1).Width = 0.05 * grdProductsList.Width
        grdProductsList.Cols(2).Width = 0.1 * grdProductsList.Width
        grdProductsList.Cols(3).Width = 0.2 * grdProductsList.Width
        grdProductsList.Cols(4).Width = 0.12 * grdProductsList.Width
        grdProductsList.Cols(5).Width = 0.12 * grdProductsList.Width
        grdProductsList.Cols(6).Width = 0.12 * grdProductsList.Width
        grdProductsList.Cols(7).Width = 0.12 * grdProductsList.Width
        grdProductsList.Cols(8).Width = 0.12 * grdProductsList.Width
    End Sub

    Private Sub frmEmployeesList_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        resizerefresh()
    End Sub
    Private Sub resizerefresh()
        Me.KeyPreview = True
        ' The form is sized and placed to fill the main screen's area below Panel1, leaving out
        ' AdminMenuHeight, and then the columns are resized to match the new grid width.
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        ResizeColumnsWidth()
    End Sub
End Class
