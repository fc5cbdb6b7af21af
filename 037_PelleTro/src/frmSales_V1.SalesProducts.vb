' Packs the sales grid's rows into shared "¬~"-delimited strings, and disables the form's buttons
' and input panels.
Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

#Region "Sales Code | Sales Product Code | Description | Sales Qty | Day | Session"

    Private Sub GetSalesProducts()
        gSalesCentralCode = ""
        gSalesProductCode = ""
        gSalesDescription = ""
        gSalesQty = ""
        gDeliveryQty = ""
        Dim sProductCode, sSalesProductCode, sDescription, sSalesQty As String

        ' Row 0 is skipped, and each later row adds one field to every list, so rows with codes A
        ' and B give "A¬~B". With no rows past row 0, the shared strings become Nothing.
        For intX As Integer = 1 To Me.grdSales.Rows.Count - 1
            If intX = 1 Then
                sProductCode = Me.grdSales(intX, 0)
                ' A DBNull in column 2 becomes an empty field, so all four lists keep the same
                ' number of positions.
                sSalesProductCode = IIf(IsDBNull(Me.grdSales(intX, 2)), "", Me.grdSales(intX, 2))
                sDescription = Me.grdSales(intX, 3)
                sSalesQty = Me.grdSales(intX, 5)
            Else
                sProductCode = sProductCode & "¬~" & Me.grdSales(intX, 0)
                sSalesProductCode = sSalesProductCode & "¬~" & IIf(IsDBNull(Me.grdSales(intX, 2)), "", Me.grdSales(intX, 2))
                sDescription = sDescription & "¬~" & Me.grdSales(intX, 3)
                sSalesQty = sSalesQty & "¬~" & Me.grdSales(intX, 5)
            End If
        Next

        gSalesCentralCode = sProductCode
        gSalesProductCode = sSalesProductCode
        gSalesDescription = sDescription
        gSalesQty = sSalesQty
    End Sub
#End Region

    Private Sub DeactivateButtons()
        ' Each loop checks only direct children, so a button inside a nested container is not
        ' reached.
        For Each Control As Control In Me.Controls
            If TypeOf Control Is Button Then
                Control.Enabled = False
            End If
        Next

        For Each Control As Control In Panel2.Controls
            If TypeOf Control Is Button Then
                Control.Enabled = False
            End If
        Next

        For Each Control As Control In Panel1.Controls
            If TypeOf Control Is Button Then
                Control.Enabled = False
            End If
        Next

        txtProductCode.Enabled = False
        cmbTypeOfCustomer.Enabled = False

        ' Disabling a container makes every control inside it unusable, whatever that control's
        ' own Enabled value.
        pnl_Products1.Enabled = False
        pnlCategory_1.Enabled = False
        pnl_SubCategory1.Enabled = False
        Panel4.Enabled = False
    End Sub

End Class
