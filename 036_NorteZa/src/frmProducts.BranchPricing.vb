' Runs the product form's branch-wise quantity pricing grid and a few related controls. When an
' edited row has a branch and a quantity, and it is the grid's last row or the form is in Modify
' mode, the code renumbers the rows. It then rejects a second row with the same branch and
' quantity, and keeps one blank row at the end for new entries. Entering a total in column 6 works
' out the unit price, the margin and an optional markup from the cost and VAT fields. In Modify
' mode the Delete key soft-deletes a priced row in the database and then drops it from the grid.
' Other handlers open the promotion and extended-description dialogs, filter key presses and strip
' newlines from the product code.
Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    Private Sub grdBranchwisePricing_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdBranchwisePricing.AfterEdit
        ' These are read after the edit, so they hold the edited row's current branch and
        ' quantity, which the duplicate scan compares against every other row.
        Dim olditem As String = CStr(grdBranchwisePricing.Item(e.Row, 2))
        Dim oldqty As Decimal = CDec(grdBranchwisePricing.Item(e.Row, 3))
        ' Runs on every edit, before any check, so column 4 is always shown with three decimals,
        ' e.g. 2.5 becomes "02.500".
        grdBranchwisePricing.Item(e.Row, 4) = Format(grdBranchwisePricing.Item(e.Row, 4), "00.000")

        If Len(grdBranchwisePricing.Item(e.Row, 2)) > 0 Then
            If Len(grdBranchwisePricing.Item(e.Row, 3)) > 0 Then

                ' The last row is the blank entry row, so in Add mode only a newly entered row
                ' triggers the scan, while in Modify mode any edit does.
                If e.Row + 1 = grdBranchwisePricing.Rows.Count Or Mode = "Modify" Then

                    Dim i As Integer
                    For i = grdBranchwisePricing.Rows.Fixed To grdBranchwisePricing.Rows.Count - 1
                        ' Column 1 gets the grid row index, so with one fixed header row the first
                        ' data row is numbered 1.
                        grdBranchwisePricing.Item(i, 1) = i

                        ' The trailing blank row is left out of the comparison.
                        If i < grdBranchwisePricing.Rows.Count - 1 Then

                            If grdBranchwisePricing.Item(i, 2) = olditem Then
                                If grdBranchwisePricing.Item(i, 3) = oldqty Then


                                    ' A match on the edited row itself is not a duplicate. Any
                                    ' other match blanks the edited row's branch, quantity and
                                    ' price and stops, so no new row is added.
                                    If Not i = e.Row Then


                                        grdBranchwisePricing.Item(e.Row, 2) = ""
                                        grdBranchwisePricing.Item(e.Row, 3) = 0
                                        grdBranchwisePricing.Item(e.Row, 4) = 0

                                        MsgBox("Duplicate Entry Found For Same Branch Same Qty", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If

                                End If

                            End If

                        End If
                    Next


                    ' Adds a fresh empty row only once the last row has a branch, so there is
                    ' never more than one blank trailing row from this path.
                    If getStringValue(grdBranchwisePricing.Item(grdBranchwisePricing.Rows.Count - 1, 2), True) <> "" Then
                        grdBranchwisePricing.Rows.Add()
                    End If
                End If
            End If
        End If


        If e.Col = 6 Then
            ' Both values must be positive, which keeps the division below off zero.
            If getDecimalValue(grdBranchwisePricing.Item(e.Row, 3)) > 0 And getDecimalValue(grdBranchwisePricing.Item(e.Row, 6)) > 0 Then

                Dim d1 As Decimal
                d1 = 0
                ' Cost including VAT: a cost of 2.00 at 20 percent gives 2.00 + 40 / 100 = 2.40.
                d1 = getDecimalValue(txtCostPrice.Text) + (getDecimalValue(cmbVatPercentage.Text) * getDecimalValue(txtCostPrice.Text)) / 100
                ' The unit price is the total divided by the quantity, e.g. 10 / 4 = 2.5000.
                grdBranchwisePricing.Item(e.Row, 4) = FormatNumber(getDecimalValue(grdBranchwisePricing.Item(e.Row, 6)) / getDecimalValue(grdBranchwisePricing.Item(e.Row, 3)), 4)


                ' The margin is taken on the selling price: (2.5 - 2.4) / 2.5 * 100 = 4.00.
                grdBranchwisePricing.Item(e.Row, 5) = Format(((grdBranchwisePricing.Item(e.Row, 4) - d1) / grdBranchwisePricing.Item(e.Row, 4)) * 100, "0.00")

                If DisplayMarkuponProductScreen = "Yes" And d1 > 0 Then
                    ' Markup is measured on the VAT-inclusive cost: (2.5 - 2.4) / 2.4 * 100 =
                    ' 4.17. With no cost there is none.
                    grdBranchwisePricing.Item(e.Row, 7) = Format(((grdBranchwisePricing.Item(e.Row, 4) - d1) / d1) * 100, "0.00")
                End If

            End If
        End If
    End Sub

    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub grdBranchwisePricing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdBranchwisePricing.KeyDown
    End Sub

    Private Sub grdBranchwisePricing_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdBranchwisePricing.KeyUp
        If e.KeyData = Keys.Delete And Mode = "Modify" Then

            ' Only rows with a price and a quantity above 1 are deleted. A priced quantity-1 row
            ' gets the message below, and unpriced rows are ignored.
            If getDecimalValue(grdBranchwisePricing.Item(grdBranchwisePricing.Row, 4)) > 0 And getDecimalValue(grdBranchwisePricing.Item(grdBranchwisePricing.Row, 3)) > 1 Then

                Dim sp As Object
                ' Column 2 holds the branch as text joined by "-". The part before the first dash
                ' is used as the branch code.
                sp = Split(grdBranchwisePricing.Item(grdBranchwisePricing.Row, 2), "-")

                ' A soft delete: the row is flagged with Is_Deleted='Y' and stamped with the user
                ' and time rather than removed. Quotes are doubled to keep the text values valid
                ' SQL literals.
                ExcuteQry_SqlConn_Scalar("Update Product_Qty_PriceList_Branch set Is_Deleted='Y',ModifiedDateTime=getdate(),ModifiedBy='" & Replace(CStr(gUserID), "'", "''") & "' where centralproductcode='" & Replace(txtCentralProductCode.Text, "'", "''") & "' and br_code='" & Replace(CStr(sp(0)), "'", "''") & "' and Number_Of_Items=" & grdBranchwisePricing.Item(grdBranchwisePricing.Row, 3))

                grdBranchwisePricing.RemoveItem(grdBranchwisePricing.Row)
                MsgBox("Record Deleted", MsgBoxStyle.Information, AppTitle)

            Else
                If getDecimalValue(grdBranchwisePricing.Item(grdBranchwisePricing.Row, 4)) > 0 And getDecimalValue(grdBranchwisePricing.Item(grdBranchwisePricing.Row, 3)) = 1 Then
                    MsgBox("Cannot delete Record where Quantity is 1", MsgBoxStyle.Information, AppTitle)
                End If

            End If
        End If

    End Sub

    Private Sub grdMultipleProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdMultipleProducts.Click

    End Sub

    Private Sub txtproductUnit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtproductUnit.KeyPress
        onlyNumbers(txtproductUnit, e, False, True)
    End Sub

    Private Sub cmdAddMultiPricePromotion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddMultiPricePromotion.Click
        If Mode = "Modify" Then
            Dim dtproudctgroup As Data.DataTable
            ' Finds discount groups that contain this product and whose date range covers the
            ' current date.
            dtproudctgroup = LoadDataTable(" Select  dbo.Product_DiscountGrouping.Product_DiscountGroupingID, dbo.Product_DiscountGrouping.Product_DiscountGroupingName, dbo.Product_DiscountGrouping.GroupPrice, dbo.Product_DiscountGrouping.GroupQty, dbo.Product_DiscountGrouping_Detail.CentralProductCode, dbo.Product_DiscountGrouping.StartDate,dbo.Product_DiscountGrouping.EndDate From dbo.Product_DiscountGrouping INNER Join               dbo.Product_DiscountGrouping_Detail ON dbo.Product_DiscountGrouping.Product_DiscountGroupingID = dbo.Product_DiscountGrouping_Detail.Product_DiscountGrouping_MasterID where  CentralProductCode ='" & Replace(txtCentralProductCode.Text, "'", "''") & "' and getdate() between dbo.Product_DiscountGrouping.StartDate and  dbo.Product_DiscountGrouping.EndDate")
            Dim frmaddproductgrouping As New frmProductGrouping

            ' If a group is active, the first one found is opened for editing. Otherwise a new
            ' group is started, seeded with the product code wrapped in single quotes and the
            ' description.
            If dtproudctgroup.Rows.Count > 0 Then
                frmaddproductgrouping.Mode = "Modify"
                frmaddproductgrouping.SelectedFamilyGroupID = dtproudctgroup.Rows(0)("Product_DiscountGroupingID")
                frmaddproductgrouping.ShowDialog()

            Else
                frmaddproductgrouping.Mode = "Add"
                frmaddproductgrouping.productscreenproductcode = "'" & txtCentralProductCode.Text & "'"
                frmaddproductgrouping.productscreenDescription = txtDescription.Text
                frmaddproductgrouping.ShowDialog()
            End If
            ' Both objects are disposed after the modal dialog closes.
            dtproudctgroup.Dispose()
            frmaddproductgrouping.Dispose()
        End If
    End Sub

    Private Sub txtCatalogueDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCatalogueDescription.TextChanged

    End Sub

    Private Sub txtCatalogueDescription_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCatalogueDescription.DoubleClick
        ' The extended editor opens only when the catalogue description is used as a recipe. Its
        ' text is copied back however the dialog was closed.
        If CatalogueusedasRecipe = "Yes" Then
            Dim frmdesc As New frmExtendedDescription
            frmdesc.lblProductCode.Text = txtCentralProductCode.Text
            frmdesc.lblDescription.Text = txtDescription.Text
            frmdesc.txtCatalogueDescription.Text = txtCatalogueDescription.Text
            frmdesc.ShowDialog()
            txtCatalogueDescription.Text = frmdesc.txtCatalogueDescription.Text
        End If
    End Sub

    Private Sub grdCustomerTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdCustomerTypes.Click

    End Sub

    Private Sub txtCentralProductCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCentralProductCode.TextChanged

    End Sub

    Private Sub txtCentralProductCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralProductCode.KeyPress
        ' Enter arrives as character 13. The pasted or typed code then has its line breaks removed
        ' through Removenewline.
        If Asc(e.KeyChar) = Keys.Return Then
            txtCentralProductCode.Text = Removenewline(txtCentralProductCode.Text)
        End If
    End Sub

End Class
