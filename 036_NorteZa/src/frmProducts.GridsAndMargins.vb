' Sets up the product form's stock-level and pricing grids and keeps the price, margin and mark-up
' columns consistent with the cost price. The initialisers fix the column layout that the margin
' routines read by index: price in column 3 and margin in 5 of the product grid, price in 4 and
' margin in 5 of the branch grid, and mark-up in 7 of both. Updatemargins1 derives margins and
' mark-ups from entered prices, and Updatemargins derives prices from entered margins. Both first
' write the VAT-inclusive cost to txtCostPriceIncVAT. The grids must be initialised before either
' routine runs, because both assume those columns exist and start their loops at row 1, below the
' header.
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports System.ServiceModel
Imports System.Data.SqlClient

Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

#Region "Grid Initialisation"
    ''' <summary>
    ''' Rebuilds the branch stock-level grid and the branch pricing grid from scratch, so any rows
    ''' already entered are lost. Each grid starts with a header row and one blank data row.
    ''' </summary>
    Private Sub IntialiseBranchDetailsGrid()

        Dim i As Integer

        grdProductMaxLevel.Clear()
        grdProductMaxLevel.Cols.Count = 5
        grdProductMaxLevel.Rows.Count = 2

        grdProductMaxLevel.Cols(1).Caption = "Sr.No."
        grdProductMaxLevel.Cols(1).Width = 40
        grdProductMaxLevel.Cols(1).AllowEditing = False
        grdProductMaxLevel.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        ' Numbers each data row with its own row index. With two rows, this writes 1 into the only
        ' data row.
        For i = grdProductMaxLevel.Rows.Fixed To grdProductMaxLevel.Rows.Count - 1
            grdProductMaxLevel.Item(i, 1) = i
        Next

        grdProductMaxLevel.Cols(2).Caption = "Branch Details"
        grdProductMaxLevel.Cols(2).Width = 200
        grdProductMaxLevel.Cols(2).AllowEditing = True
        grdProductMaxLevel.Cols(2).TextAlign = TextAlignEnum.LeftCenter
        ' The branch choices are the distinct code-name strings from Branches_List. The query runs
        ' on every initialisation and runs again for the pricing grid below.
        grdProductMaxLevel.Cols(2).ComboList = FetchColumnValue("Select Distinct BranchCode + '-'+ BranchName From Branches_List Order by BranchCode + '-'+ BranchName", False)

        grdProductMaxLevel.Cols(3).Caption = "Max Level"
        grdProductMaxLevel.Cols(3).Width = 60
        grdProductMaxLevel.Cols(3).DataType = GetType(Integer)
        grdProductMaxLevel.Cols(3).AllowEditing = True
        grdProductMaxLevel.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        grdProductMaxLevel.Cols(4).Caption = "Re-Order Level"
        grdProductMaxLevel.Cols(4).Width = 90
        grdProductMaxLevel.Cols(4).AllowEditing = True
        grdProductMaxLevel.Cols(4).DataType = GetType(Integer)
        grdProductMaxLevel.Cols(4).TextAlign = TextAlignEnum.LeftCenter


        grdBranchwisePricing.Clear()
        grdBranchwisePricing.Cols.Count = 7
        grdBranchwisePricing.Rows.Count = 2

        i = 0

        grdBranchwisePricing.Cols(1).Caption = "Sr.No."
        grdBranchwisePricing.Cols(1).Width = 40
        grdBranchwisePricing.Cols(1).AllowEditing = False
        grdBranchwisePricing.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        For i = grdBranchwisePricing.Rows.Fixed To grdBranchwisePricing.Rows.Count - 1
            grdBranchwisePricing.Item(i, 1) = i
        Next

        grdBranchwisePricing.Cols(2).Caption = "Branch Details"
        grdBranchwisePricing.Cols(2).Width = 200
        grdBranchwisePricing.Cols(2).AllowEditing = True
        grdBranchwisePricing.Cols(2).TextAlign = TextAlignEnum.LeftCenter
        grdBranchwisePricing.Cols(2).ComboList = FetchColumnValue("Select Distinct BranchCode + '-'+ BranchName From Branches_List Order by BranchCode + '-'+ BranchName", False)


        grdBranchwisePricing.Cols(3).Caption = "Quantity"
        grdBranchwisePricing.Cols(3).Width = 70
        grdBranchwisePricing.Cols(3).DataType = GetType(Integer)
        grdBranchwisePricing.Cols(3).AllowEditing = True
        grdBranchwisePricing.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        grdBranchwisePricing.Cols(4).Caption = "Price"
        grdBranchwisePricing.Cols(4).Width = 77
        grdBranchwisePricing.Cols(4).AllowEditing = True
        grdBranchwisePricing.Cols(4).DataType = GetType(Decimal)
        grdBranchwisePricing.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdBranchwisePricing.Cols(5).Caption = "Margin"
        grdBranchwisePricing.Cols(5).Width = 77
        grdBranchwisePricing.Cols(5).AllowEditing = True
        grdBranchwisePricing.Cols(5).DataType = GetType(Decimal)
        grdBranchwisePricing.Cols(5).Format = "0.00"
        grdBranchwisePricing.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdBranchwisePricing.Cols(6).Caption = "Pack Price"
        grdBranchwisePricing.Cols(6).Width = 77
        grdBranchwisePricing.Cols(6).AllowEditing = True
        grdBranchwisePricing.Cols(6).DataType = GetType(Decimal)
        grdBranchwisePricing.Cols(6).Format = "0.00"
        grdBranchwisePricing.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        ' The mark-up column is added only when the setting is "Yes", so this grid has either 7 or
        ' 8 columns. That is why Updatemargins1 checks Cols.Count before it writes column 7 here.
        If DisplayMarkuponProductScreen = "Yes" Then
            grdBranchwisePricing.Cols.Count = grdBranchwisePricing.Cols.Count + 1
            grdBranchwisePricing.Cols(7).Caption = "Mark up"
            grdBranchwisePricing.Cols(7).Format = "0.00"
            grdBranchwisePricing.Cols(7).Width = 77
            grdBranchwisePricing.Cols(7).AllowEditing = True
            grdBranchwisePricing.Cols(7).DataType = GetType(Decimal)
            grdBranchwisePricing.Cols(7).TextAlign = TextAlignEnum.LeftCenter

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the product pricing grid with one blank data row. Its column indexes are shared
    ''' with Updatemargins1 and Updatemargins.
    ''' </summary>
    Private Sub IntialisePriceGrid()

        grdProductPricing.Clear()
        grdProductPricing.Cols.Count = 7
        grdProductPricing.Rows.Count = 2
        ' The width is fixed at 330 and grows by 60 only when the mark-up column is shown.
        grdProductPricing.Width = 330


        grdProductPricing.Cols(1).Caption = "Sr.No."
        grdProductPricing.Cols(1).Width = 40
        grdProductPricing.Cols(1).AllowEditing = False
        grdProductPricing.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        Dim i As Integer
        For i = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
            grdProductPricing.Item(i, 1) = i
        Next

        grdProductPricing.Cols(2).Caption = "Quantity"
        grdProductPricing.Cols(2).Width = 50
        grdProductPricing.Cols(2).AllowEditing = True
        grdProductPricing.Cols(2).DataType = GetType(Integer)
        grdProductPricing.Cols(2).Format = "##"
        grdProductPricing.Cols(2).TextAlign = TextAlignEnum.LeftCenter


        ' The caption follows PriceType. For any other price type, margins are measured against
        ' the VAT-inclusive cost, so prices entered here are treated as including VAT.
        If PriceType = "Wholesale" Then
            grdProductPricing.Cols(3).Caption = "Price"
        Else
            grdProductPricing.Cols(3).Caption = "Price (Inc VAT.)"
        End If
        grdProductPricing.Cols(3).Width = 100
        grdProductPricing.Cols(3).AllowEditing = True
        grdProductPricing.Cols(3).DataType = GetType(Decimal)
        grdProductPricing.Cols(3).Format = "0.0000"
        grdProductPricing.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        ' Columns 4 and 6 stay in the layout with zero width and hidden, so the margin and mark-up
        ' columns keep indexes 5 and 7.
        grdProductPricing.Cols(4).Caption = "RowSummary"
        grdProductPricing.Cols(4).Width = 0
        grdProductPricing.Cols(4).Visible = False
        grdProductPricing.Cols(4).AllowEditing = False
        grdProductPricing.Cols(4).TextAlign = TextAlignEnum.LeftCenter

        grdProductPricing.Cols(5).Caption = "Margin (%)"
        grdProductPricing.Cols(5).Width = 60
        grdProductPricing.Cols(5).AllowEditing = True
        grdProductPricing.Cols(5).DataType = GetType(Decimal)
        grdProductPricing.Cols(5).Format = "0.00"
        grdProductPricing.Cols(5).TextAlign = TextAlignEnum.LeftCenter

        grdProductPricing.Cols(6).Caption = "Pack Price"
        grdProductPricing.Cols(6).Width = 0
        grdProductPricing.Cols(6).Visible = False
        grdProductPricing.Cols(6).AllowEditing = True
        grdProductPricing.Cols(6).DataType = GetType(Decimal)
        grdProductPricing.Cols(6).Format = "0.00"
        grdProductPricing.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        If DisplayMarkuponProductScreen = "Yes" Then
            grdProductPricing.Cols.Count = grdProductPricing.Cols.Count + 1
            grdProductPricing.Cols(7).Caption = "Mark up (%)"
            grdProductPricing.Cols(7).Width = 60
            grdProductPricing.Cols(7).AllowEditing = True
            grdProductPricing.Cols(7).DataType = GetType(Decimal)
            grdProductPricing.Cols(7).Format = "0.00"
            grdProductPricing.Cols(7).TextAlign = TextAlignEnum.LeftCenter
            grdProductPricing.Width = grdProductPricing.Width + 60
        Else
            ' Column 7 is created, hidden, even when mark-up is off. Updatemargins1 can then write
            ' to it in this grid without checking the column count.
            grdProductPricing.Cols.Count = grdProductPricing.Cols.Count + 1
            grdProductPricing.Cols(7).Width = 0
            grdProductPricing.Cols(7).Visible = False
        End If
    End Sub

#End Region

#Region "Updating Margin"
    ''' <summary>
    ''' Recomputes margin and mark-up from each row's price. The CostPrice argument only decides
    ''' whether the ratio formulas apply; the cost used in them is read from txtCostPrice.
    ''' </summary>
    Private Sub Updatemargins1(ByVal CostPrice As Decimal)
        ' Any exception ends the update silently, for example from non-numeric text in a cell or
        ' text box. Rows processed before the failure keep their new values and the rest keep
        ' their old ones.
        Try
            ' The first term is the raw text, which Visual Basic converts to a number. Blank cost
            ' text therefore throws here and lands in the empty Catch.
            Dim VatAmount As Decimal = txtCostPrice.Text + getDecimalValue(cmbVatPercentage.Text) * getDecimalValue(txtCostPrice.Text) / 100
            txtCostPriceIncVAT.Text = FormatNumber(VatAmount, 2)
            ' The wholesale override happens after the text box is filled, so the text box still
            ' shows the VAT-inclusive cost.
            If PriceType = "Wholesale" Then
                VatAmount = getDecimalValue(txtCostPrice.Text)
            End If

            Dim RowCount As Integer
            For RowCount = 1 To grdProductPricing.Rows.Count - 1
                ' Margin is the profit as a share of price. For example, cost 12 and price 15 give
                ' (15 − 12) / 15 × 100 = 20. With a zero cost, any positive price gets 100, and
                ' rows with no price keep their old margin.
                If getDecimalValue(grdProductPricing.Item(RowCount, 3)) > 0 And CostPrice > 0 Then
                    grdProductPricing.Item(RowCount, 5) = FormatNumber((grdProductPricing.Item(RowCount, 3) - VatAmount) / grdProductPricing.Item(RowCount, 3) * 100, 2)
                ElseIf getDecimalValue(grdProductPricing.Item(RowCount, 3)) > 0 Then
                    grdProductPricing.Item(RowCount, 5) = 100
                End If

                If getDecimalValue(grdProductPricing.Item(RowCount, 3)) > 0 And CostPrice > 0 And DisplayMarkuponProductScreen = "Yes" Then
                    ' Mark-up is the profit as a share of cost. For example, cost 12 and price 15
                    ' give (15 − 12) / 12 × 100 = 25.
                    grdProductPricing.Item(RowCount, 7) = FormatNumber(((grdProductPricing.Item(RowCount, 3) - VatAmount) / VatAmount) * 100, 2)
                ElseIf getDecimalValue(grdProductPricing.Item(RowCount, 3)) > 0 Then
                    grdProductPricing.Item(RowCount, 7) = 100
                End If
            Next

            ' Branch prices are recalculated only when branch-wise products are enabled. They use
            ' the same formulas, with the price read from column 4.
            If ProductMasterBranchwise = "Yes" Then

                For RowCount = 1 To grdBranchwisePricing.Rows.Count - 1
                    If getDecimalValue(grdBranchwisePricing.Item(RowCount, 4)) > 0 And CostPrice > 0 Then
                        grdBranchwisePricing.Item(RowCount, 5) = FormatNumber((grdBranchwisePricing.Item(RowCount, 4) - VatAmount) / grdBranchwisePricing.Item(RowCount, 4) * 100, 2)
                    ElseIf getDecimalValue(grdBranchwisePricing.Item(RowCount, 4)) > 0 Then
                        grdBranchwisePricing.Item(RowCount, 5) = 100
                    End If

                    If getDecimalValue(grdBranchwisePricing.Item(RowCount, 4)) > 0 And CostPrice > 0 And DisplayMarkuponProductScreen = "Yes" Then
                        grdBranchwisePricing.Item(RowCount, 7) = FormatNumber(((grdBranchwisePricing.Item(RowCount, 4) - VatAmount) / VatAmount) * 100, 2)
                    ElseIf getDecimalValue(grdBranchwisePricing.Item(RowCount, 4)) > 0 And grdBranchwisePricing.Cols.Count > 7 Then
                        grdBranchwisePricing.Item(RowCount, 7) = 100
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This works the other way from Updatemargins1. It sets each price from its margin: 100 × cost
    ''' / (100 − margin). For example, cost 12 and margin 20 gives 15. A margin of 100 or more leaves
    ''' the price as it is.
    ''' </summary>
    Private Sub Updatemargins(ByVal CostPrice As Decimal)
        ' Blank VAT or cost text counts as 0; other non-numeric text throws, and this method has no Try block.
        Dim VatAmount As Decimal = getDecimalValue(txtCostPrice.Text) + getDecimalValue(cmbVatPercentage.Text) * getDecimalValue(txtCostPrice.Text) / 100
        ' Both price types display the VAT-inclusive cost before the wholesale case switches to
        ' the plain cost.
        txtCostPriceIncVAT.Text = FormatNumber(VatAmount, 2)
        If PriceType = "Wholesale" Then
            VatAmount = getDecimalValue(txtCostPrice.Text)
        End If
        Dim RowCount As Integer
        ' Only the product pricing grid is updated here; branch prices and mark-ups keep their
        ' current values.
        For RowCount = 1 To grdProductPricing.Rows.Count - 1
            ' A margin of 0 or less also leaves the price unchanged. Keeping the margin below 100
            ' avoids dividing by zero or getting a negative price.
            If grdProductPricing.Item(RowCount, 5) > 0 And grdProductPricing.Item(RowCount, 5) < 100 And CostPrice > 0 Then
                ' Retail example: cost 10 at 15% VAT gives 11.5, and a margin of 50 gives 23. In
                ' wholesale, the same margin is applied to 10 and gives 20.
                grdProductPricing.Item(RowCount, 3) = (100 * VatAmount) / (100 - grdProductPricing.Item(RowCount, 5))
            End If
        Next
    End Sub

#End Region
End Class
