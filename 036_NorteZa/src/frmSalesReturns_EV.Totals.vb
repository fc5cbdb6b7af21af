Imports NorteZa.modTeldeNia

Partial Public Class frmSalesReturns_EV
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblReturnAmount As System.Windows.Forms.Label
    Friend WithEvents lblVATTotal As System.Windows.Forms.Label
    Friend WithEvents txtProductCode As System.Windows.Forms.TextBox

    Private Sub FillTotals()

        Dim i As Integer
        Dim totalAmount As Decimal
        Dim TaxTotal As Decimal
        Dim mGrossdisc As Decimal
        Dim rowsubtotal As Decimal
        Dim Subtotal As Decimal
        ' Row 0 is the grid's header row, so totals start at row 1.
        For i = 1 To grdSales.Rows.Count - 1
            totalAmount = totalAmount + getDecimalValue(grdSales.Item(i, 12))

        Next
        lblsubtotal.Text = Format(totalAmount, "0.00")
        For i = 1 To grdSales.Rows.Count - 1
            'If the VAT Rate is not blank...
            If Len(grdSales.Item(i, 12)) > 0 Then

                'and if it is NOT 0 (zero) then
                If CDec(grdSales.Item(i, 12)) > 0 Then
                    ' Rounded per line before summing, e.g. 20.00 at a rate of 15 gives 3.00.
                    mGrossdisc = FormatNumber(getDecimalValue(grdSales.Item(i, 12)) * (getDecimalValue(grdSales.Item(i, 14)) / 100), 2)
                    'add the VAT amount onto the VAT Total
                    TaxTotal = TaxTotal + mGrossdisc
                    Subtotal = Subtotal + getDecimalValue(grdSales.Item(i, 12))
                End If
            End If


        Next
        ' Only rows with a positive amount count; blank, zero or negative rows are left out of
        ' subtotal and tax.
        lblsubtotal.Text = FormatNumber(Subtotal, 2)
        lblVATTotal.Text = FormatNumber(TaxTotal, 2)

        lblReturnAmount.Text = FormatNumber(Subtotal + TaxTotal, 2)

    End Sub

    ''' <summary>
    ''' Returns True when a limit is exceeded. A limit of zero or less turns that check off.
    ''' </summary>
    Function Checkfor_HALO() As Boolean
        Dim isExceded As Boolean = False
        Dim i As Integer
        If MaxQtyVal > 0 Then
            For i = 1 To grdSales.Rows.Count - 1
                If grdSales.Item(i, 5) > MaxQtyVal Then
                    DialogScreen("Qty in order line is restricted to " & MaxQtyVal)
                    grdSales.Row = i
                    txtProductCode.Focus()
                    isExceded = True
                    ' Stops at the first row over the limit and leaves it selected; the total
                    ' check is then skipped.
                    GoTo ExitFx
                End If
            Next
        End If

        If MaxPriceVal > 0 Then
            ' Reads the displayed subtotal, so FillTotals must run first.
            If getDecimalValue(lblsubtotal.Text) > MaxPriceVal Then
                DialogScreen("Order Total is restricted to " & MaxPriceVal)
                txtProductCode.Focus()
                isExceded = True
            End If
        End If

ExitFx:
        Return isExceded

    End Function
End Class
