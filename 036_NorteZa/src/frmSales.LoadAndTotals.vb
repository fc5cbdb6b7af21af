' Runs the sales till form. On load it requires a shop-floor location, a branch code and a VAT
' percentage, fills the therapist list and starts a new order. When gAppointmentPaid is False, it
' also copies the appointment's lines, overall discount, deposit and customer into the grid.
' FillTotals sums grid rows into the service and product labels, Check_SpentAmount_Promotion may
' raise the overall percentages, and UpdateNettAmount adds the two nett labels and subtracts the
' deposit. The UserEntered flags, shared by the click handler, the load path and the promotion
' check, stop a promotion from replacing an overall discount that is already set.
Imports ADODB
Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failed check exits before IntialiseNewOrder, so the rest of the form setup is skipped.
    ''' </summary>
    Private Sub frmSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RsTmp As New ADODB.Recordset

        ' Only the first returned row is used if several locations are flagged as shop floor.
        RsTmp = FetchRs("Select Location_code from Locations_Master where ShopFloor='Y' and Is_Deleted='N'")

        If RsTmp.EOF = False Then
            ShopLocation = RsTmp.Fields("Location_code").Value
        Else
            MsgBox("Please specify a shop Location to the system", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        RsTmp.Close()

        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If

        If GetVATPercentageDefined() = False Then
            Exit Sub
        End If

        FillCombo1(cmbTherapistLinkedToSales, "Select distinct Usr_FName + '-' + Usr_Code from User_Logins where Is_Deleted='N'and ExternalEmployee=0 and Usr_Code<>'0001' Order by Usr_FName + '-' + Usr_Code")

        IntialiseNewOrder()

        ' In the appointment path the customer comes from the appointment, so the customer type
        ' and customer button are disabled.
        If gAppointmentPaid = False Then
            cmbTypeOfCustomer.Enabled = False
            cmdCustomer.Enabled = False
            grdSales.Rows.Add()
            ' The selected columns line up with the grid columns that FillTotals reads: 0 code, 5
            ' quantity, 6 unit value, 7 blank, 8 discount text, 9 line price. A row counts as a
            ' service only if column 0 contains "SERVICE".
            FillGridFromRow("Select ServiceBarCode,'' as SrNo,Main_Service_Code,Main_Service_Name,'Each','1',TotalCourseValue,'',convert(varchar(20),LineDiscountPercentage) + ' %',TotalLinePrice,0,Appointment_DtlID,LineDiscountReason from Appointments_Detail where Appointment_MasterID= (Select Top 1  Appointment_MasterID from Appointments_Sub_Detail where Appointment_SubDtlID=" & gAppointmentSubDtlID & ")", 1, grdSales)
            RsTmp = FetchRs("Select * from Appointments_Master where AppointmentID=(Select Top 1  Appointment_MasterID from Appointments_Sub_Detail where Appointment_SubDtlID=" & gAppointmentSubDtlID & ")")
            AppointmentID = RsTmp("AppointmentID").Value
            lblServices_OverallDiscount.Text = Format(RsTmp("Appointments_TotalOveralllDiscount").Value, "0.00")
            ' A stored overall discount above zero counts as user entered, so
            ' Check_SpentAmount_Promotion will not overwrite it.
            UserEntered_Services_OverallDisc = IIf(RsTmp("Appointments_TotalOveralllDiscount").Value > 0, True, False)
            lblServices_OverallDiscount.Tag = RsTmp("DiscountReason").Value
            lblDeposit.Text = Format(RsTmp("Deposit").Value, "0.00")
            PreviousGratuity = RsTmp("Appointments_GratuityTotal").Value
            GetCustomerDetails(RsTmp("CustomerAccNo").Value)
            UpdateRowColors()
            RsTmp.Close()
            ' FillTotals reads lblServices_OverallDiscount as a percentage, so the stored overall
            ' discount is applied as a percent of the service line total.
            FillTotals(False)
        End If

        cmdTakePayment.ForeColor = Color.White
        cmdTakePayment.BackColor = Color.DarkMagenta


        LineDisplayText(Appinfo(10), "")
        lblUser.Text = gUserName
        lblTillNo.Text = Appinfo(4)

    End Sub

    ''' <summary>
    ''' Shared by both overall-discount labels: the label text holds the percentage and its Tag
    ''' holds the reason, and sender decides which section is changed.
    ''' </summary>
    Private Sub lblServices_OverallDiscount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblServices_OverallDiscount.Click, lblProducts_OverallDiscount.Click

        Dim lblDiscount As Label
        Dim DiscountTot As Double
        Dim frmEnterDisc As New frmNumPadWithDiscount

        lblDiscount = CType(sender, Label)

        ' An existing discount and reason are preloaded into the pad so the user edits rather than
        ' re-enters them.
        If CDec(lblDiscount.Text) > 0 Then
            frmEnterDisc.EnteredDiscount = lblDiscount.Text
            frmEnterDisc.DiscountReason = lblDiscount.Tag
        End If

        If lblDiscount.Name = "lblServices_OverallDiscount" Then
            ' The discount base is the gross total minus line discounts; a zero base exits here,
            ' which also keeps the division below from dividing by zero.
            If lblServicesTotal.Text - lblServices_LineDiscountTotal.Text = 0 Then
                Exit Sub
            End If
            frmEnterDisc.SalesUnitPrice = lblServicesTotal.Text - lblServices_LineDiscountTotal.Text
            DiscountTot = lblServicesTotal.Text - lblServices_LineDiscountTotal.Text
            frmEnterDisc.CallingForm = " Overall Discount for Services"
        Else
            If lblProductsTotal.Text - lblProducts_LineDiscount.Text = 0 Then
                Exit Sub
            End If
            frmEnterDisc.SalesUnitPrice = lblProductsTotal.Text - lblProducts_LineDiscount.Text
            DiscountTot = lblProductsTotal.Text - lblProducts_LineDiscount.Text
            frmEnterDisc.CallingForm = " Overall Discount for Products"
        End If
        frmEnterDisc.DisplayDiscountType = True
        frmEnterDisc.ShowDialog()
        If frmEnterDisc.ClickedClose Then
            Exit Sub
        End If

        ' Example for a £ entry: base 200, entered 30, percentage 30/200*100 = 15, label
        ' "15.0000", nett 200 - 30 = 170.00. If DiscType contains neither £ nor %,
        ' ActualDiscPercentage stays 0 and the nett equals the base.
        If frmEnterDisc.EnteredDiscount >= 0 Then
            Dim ActualDiscPercentage As Double
            lblDiscount.Text = Format(frmEnterDisc.EnteredDiscount, "0.00")
            lblDiscount.Tag = frmEnterDisc.DiscountReason
            If InStr(frmEnterDisc.DiscType, "£") > 0 Then
                ActualDiscPercentage = (frmEnterDisc.EnteredDiscount / DiscountTot) * 100
                lblDiscount.Text = Format(ActualDiscPercentage, "0.0000")
            ElseIf InStr(frmEnterDisc.DiscType, "%") > 0 Then
                ActualDiscPercentage = Format(frmEnterDisc.EnteredDiscount, "0.0000")
            End If

            If lblDiscount.Name = "lblServices_OverallDiscount" Then
                UserEntered_Services_OverallDisc = True
                lblServicesNett.Text = Format(DiscountTot - (DiscountTot * ActualDiscPercentage / 100), "0.00")
            Else
                lblProductsNett.Text = Format(DiscountTot - (DiscountTot * ActualDiscPercentage / 100), "0.00")
                UserEntered_Products_OverallDisc = True
            End If
            ' The nett label set just above is combined with the other section and the deposit
            ' here.
            UpdateNettAmount()
            LineDisplay(grdSales.Rows.Count - 1)
        End If

    End Sub

    Private Sub FillTotals(Optional ByVal OverallDiscClicked As Boolean = False)

        Dim i As Integer, Qty As Decimal, TotalServices As Decimal, TotalProducts As Decimal
        Dim TotalServicesBeforeDisc As Decimal, TotalProductsBeforeDisc As Decimal

        Try

            ' Row 0 is skipped; every loop over grdSales in this form starts at 1.
            For i = 1 To grdSales.Rows.Count - 1
                If InStr(grdSales(i, 0), "SERVICE", CompareMethod.Text) > 0 Then
                    ' Gross uses quantity times unit price, while column 9 holds the line price.
                    ' Example: 2 x 50 = 100 gross with 90 in column 9 gives a line discount of
                    ' 10.00.
                    TotalServices = TotalServices + (grdSales(i, 5) * grdSales(i, 6))
                    TotalServicesBeforeDisc = TotalServicesBeforeDisc + grdSales(i, 9)
                Else ''''''else its a product

                    If grdSales(i, 7) <> "" Then
                        ' For products, the trimmed text before the first "@" in column 7 is taken
                        ' off the gross, so "5.00@..." subtracts 5.
                        TotalProducts = TotalProducts + (grdSales(i, 5) * grdSales(i, 6)) - Trim(Mid(grdSales(i, 7), 1, (InStr(grdSales(i, 7), "@", CompareMethod.Text) - 1)))
                    Else
                        TotalProducts = TotalProducts + (grdSales(i, 5) * grdSales(i, 6))

                    End If
                    TotalProductsBeforeDisc = TotalProductsBeforeDisc + grdSales(i, 9)
                End If

                ' Blank quantity cells are left out of the item count.
                If Len(grdSales(i, 5)) > 0 Then
                    Qty = Qty + grdSales(i, 5)
                End If

            Next


            lblNumberOfItems.Text = Qty
            lblServicesTotal.Text = Format(TotalServices, "0.00")
            lblServices_LineDiscountTotal.Text = Format(TotalServices - TotalServicesBeforeDisc, "0.00")
            ' The overall percentage is applied to the column-9 sum, the total after line
            ' discounts.
            lblServicesNett.Text = Format(TotalServicesBeforeDisc - (TotalServicesBeforeDisc * CDbl(lblServices_OverallDiscount.Text) / 100), "0.00")

            lblProductsTotal.Text = Format(TotalProducts, "0.00")
            lblProducts_LineDiscount.Text = Format(TotalProducts - TotalProductsBeforeDisc, "0.00")
            lblProductsNett.Text = Format(TotalProductsBeforeDisc - (TotalProductsBeforeDisc * CDbl(lblProducts_OverallDiscount.Text) / 100), "0.00")

            ' The promotion check runs after the section labels are set because it reads their
            ' nett values.
            Check_SpentAmount_Promotion()
            UpdateNettAmount()

        Catch ex As Exception
            ' An error in any row stops the update, and labels already written keep their new
            ' values.
            MsgBox("Error in Updating Totals " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    Public Sub UpdateNettAmount()
        ' Example: services nett 170, products nett 40, deposit 50 gives 160.
        lblNettAmounttoPay.Text = CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text) - CDec(lblDeposit.Text)
    End Sub

    Private Sub Check_SpentAmount_Promotion()
        Dim ptnTotalNettPayable As Decimal, SpentTotal As Decimal, PercentageDisc As Decimal
        Dim RsTmp As New ADODB.Recordset

        ' The spent amount is the same figure UpdateNettAmount produces, taken before any
        ' promotion, and is passed unquoted to the procedure.
        SpentTotal = CDec(lblServicesNett.Text) + CDec(lblProductsNett.Text) - CDec(lblDeposit.Text)
        RsTmp = FetchRs("Sp_GetSpentAmountPromotion " & SpentTotal)
        If RsTmp.EOF = False Then
            ' A promotion applies only when its percentage beats the current one and no discount
            ' was entered by the user. It is taken off the nett before any overall discount.
            If RsTmp("OverallDiscountPercentage").Value > CDec(lblServices_OverallDiscount.Text) And UserEntered_Services_OverallDisc = False Then
                ' Only a section with a positive nett gets the promotion, so a sale with no
                ' products leaves the product discount unchanged.
                If CDec(lblServicesNett.Text) > 0 Then
                    UserEntered_Services_OverallDisc = False
                    lblServices_OverallDiscount.Text = Format(RsTmp("OverallDiscountPercentage").Value, "0.00")
                    PercentageDisc = RsTmp("OverallDiscountPercentage").Value
                    ' The base is gross minus line discounts. Example: 200 - 20 = 180 at 10% gives
                    ' 162.00.
                    ptnTotalNettPayable = CDec(lblServicesTotal.Text) - CDec(lblServices_LineDiscountTotal.Text)
                    lblServicesNett.Text = Format(ptnTotalNettPayable - ((ptnTotalNettPayable * PercentageDisc) / 100), "0.00")
                End If
            End If
            ' The same promotion percentage is tested separately against the product section's own
            ' discount and flag.
            If RsTmp("OverallDiscountPercentage").Value > CDec(lblProducts_OverallDiscount.Text) And UserEntered_Products_OverallDisc = False Then
                If CDec(lblProductsNett.Text) > 0 Then
                    UserEntered_Products_OverallDisc = False
                    lblProducts_OverallDiscount.Text = Format(RsTmp("OverallDiscountPercentage").Value, "0.00")
                    PercentageDisc = RsTmp("OverallDiscountPercentage").Value
                    ptnTotalNettPayable = CDec(lblProductsTotal.Text) - CDec(lblProducts_LineDiscount.Text)
                    lblProductsNett.Text = Format(ptnTotalNettPayable - ((ptnTotalNettPayable * PercentageDisc) / 100), "0.00")
                End If
            End If

        End If

        UpdateNettAmount()
        RsTmp.Close()

    End Sub

    ''' <summary>
    ''' Service rows, found by "SERVICE" in column 0, get the grid's Frozen style. The services
    ''' group and its labels are set to beige.
    ''' </summary>
    Private Sub UpdateRowColors()

        For i As Integer = 1 To grdSales.Rows.Count - 1
            If InStr(grdSales(i, 0), "SERVICE", CompareMethod.Text) > 0 Then
                grdSales.Rows(i).Style = grdSales.Styles.Frozen
            End If
        Next
        grpServices.BackColor = Color.Beige
        ' Every control in grpServices is treated as a Label.
        For Each ctl As Label In grpServices.Controls
            ctl.BackColor = Color.Beige
        Next

    End Sub

    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress

        ' Only Enter (character 13) starts the lookup. Other keys just edit the code box.
        If Asc(e.KeyChar) = 13 Then
            If Len(Trim(txtProductCode.Text)) = 0 Then
                MsgBox("Please enter the product to add", MsgBoxStyle.Information, AppTitle)
                txtProductCode.Focus()
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            GetProductDetails()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' onlyNumbers filters the key first. Enter here looks up whatever is in the product code
        ' box.
        onlyNumbers(txtQty, e, False, False)
        If Asc(e.KeyChar) = 13 Then
            If Len(Trim(txtProductCode.Text)) = 0 Then
                MsgBox("Please enter the product to add", MsgBoxStyle.Information, AppTitle)
                txtProductCode.Focus()
                Exit Sub
            End If
            GetProductDetails()
        End If

    End Sub


    ''' <summary>
    ''' Looks up a product by supplier code or central code and shows any popup note. If column 0 of
    ''' a grid row already holds the central code, that row is updated with the combined quantity;
    ''' otherwise the next empty row is filled. RowNum is then set for AddRow.
    ''' </summary>
    Private Sub GetProductDetails()

        Dim RsTmp As ADODB.Recordset
        Dim ExistingRowNum As Integer, AddNewQty As Boolean
        Dim r As Integer

        Try
            RsTmp = New ADODB.Recordset
            ' FixQuotes is applied to both comparisons because the code is built into the SQL
            ' text.
            RsTmp = Conn.Execute("Select Top 1 CentralProductCode,(Select PopUpNotes from Product_Master where Central_Product_Code=CentralProductCode) AS PopUp " & _
                                    " from Product_Supplier_BarCodes where Is_Deleted='N' and " & _
                                    "(Supplier_Product_Code='" & FixQuotes(txtProductCode.Text) & "' or centralproductcode='" & FixQuotes(txtProductCode.Text) & "')")

            AddNewQty = False

            If RsTmp.EOF = False Then
                If Not IsDBNull(RsTmp.Fields(1).Value) AndAlso Trim(RsTmp.Fields(1).Value) <> "" Then
                    MsgBox("Message for Selected Product is " & RsTmp.Fields(1).Value, MsgBoxStyle.Information, AppTitle)
                End If
                'Product exists
                For r = 1 To grdSales.Rows.Count - 1
                    If grdSales(r, 0) = RsTmp.Fields(0).Value Then
                        ExistingRowNum = r
                        AddNewQty = True
                        ' Quantity becomes the row's current quantity combined with txtQty, so the
                        ' procedure returns details for the whole quantity.
                        Quantity = grdSales(r, 5) + txtQty.Text
                        Exit For
                    End If
                Next
            Else
                MsgBox("Product doesn't exist", MsgBoxStyle.Information, AppTitle)
                txtProductCode.Text = ""
                RsTmp.Close()
                Exit Sub
            End If
            If AddNewQty = False Then
                Quantity = txtQty.Text
            End If
            ' str and Quantity are not declared in this method; they are set here for the fill
            ' call below.
            str = "Sp_GetProductDetails_ProductCode '" & RsTmp.Fields(0).Value & "'," & Quantity & ",''"
            RsTmp.Close()
            ' The empty Then branch keeps the matched row; otherwise a new row number comes from
            ' GetEmptyRowNumber.
            If AddNewQty = True And ExistingRowNum > 0 Then
            Else
                ExistingRowNum = GetEmptyRowNumber()
            End If
            ' Sp_GetProductDetails_ProductCode gives the till's wider row: the columns past the grid's own are kept hidden.
            While grdSales.Cols.Count < 23
                grdSales.Cols.Add().Visible = False
            End While
            FillGridAddFromRow(str, ExistingRowNum, grdSales, AddNewQty, False)
            ' RowNum must be set before AddRow, which runs after the fill.
            RowNum = ExistingRowNum
            AddRow()
        Catch Ex As Exception
            ' The recordset is closed only if it is still open, since the normal path may already
            ' have closed it.
            If RsTmp IsNot Nothing AndAlso RsTmp.State = ObjectStateEnum.adStateOpen Then
                RsTmp.Close()
            End If
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


End Class
