Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Management
Imports JalvaTro
Imports System.Security.Cryptography

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    Private Sub cmdUnHoldSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnHoldSales.Click

        ' Row 0 is the grid's header, so more than one row means the current order already has
        ' lines.
        If grdSales.Rows.Count > 1 Then
            OkMsg("Please confirm the current Order before Unholding any order")
            txtProductCode.Focus()
            Exit Sub
        End If

        Dim strSql As String = "Select isNull(count(*),0) from ViewUnHoldSalesOrder"
        Dim rs As New ADODB.Recordset
        rs = FetchRs(strSql)
        ' The hold dialog opens only when at least one held order exists.
        If rs(0).Value = 0 Then
            OkMsg("No Orders to Unhold")
            txtProductCode.Focus()
            rs.Close()
            Exit Sub
        End If
        rs.Close()

        Dim frm As New frmUnHoldSalesForm
        frm.CallingForm = "Till Order"
        frm.ShowDialog()

        ' Only a positive reference loads an order; anything else leaves the till as it was.
        If frm.SalesOrderRef > 0 Then

            strSql = "Select * from HoldSales_Mst where Sales_OrderID=" & frm.SalesOrderRef
            rs = FetchRs(strSql)

            If rs.EOF Then
                rs.Close()
                Exit Sub
            End If


            ' A null sales type is stored as an empty string.
            TypeOfCustomer = IIf(IsDBNull(rs("Sales_Type").Value) = True, "", rs("Sales_Type").Value)

            gAppointmentSubDtlID = rs("AppointmentSubDtlID").Value
            If rs("AppointmentSubDtlID_Status").Value IsNot DBNull.Value Then
                gAppointmentSubDtlID_Status = rs("AppointmentSubDtlID_Status").Value
                gAppointmentSubDtl_ServedBy = rs("AppointmentSubDtl_ServedBy").Value
            End If

            If rs("TableNo").Value IsNot DBNull.Value Then
                cmbTables.Items.Add(rs("TableNo").Value)
                cmbTables.Text = rs("TableNo").Value
            End If


            ' Discounts are shown to four decimals, the deposit to two.
            lblServices_OverallDiscount.Text = Format(rs("Services_OverallDiscount").Value, "0.0000")
            lblServices_OverallDiscount.Tag = rs("Services_OverallDiscount_Reason").Value

            lblProducts_OverallDiscount.Text = Format(rs("Products_OverallDiscount").Value, "0.0000")
            lblProducts_OverallDiscount.Tag = rs("Products_OverallDiscount_Reason").Value

            lblDeposit.Text = Format(rs("Deposit").Value, "0.00")

            ' The flags are stored as 1 for true; any other value reads as false.
            UserEntered_Services_OverallDisc = IIf(rs("UserEntered_Services_OverallDisc").Value = 1, True, False)
            UserEntered_Products_OverallDisc = IIf(rs("UserEntered_Products_OverallDisc").Value = 1, True, False)


            ' Both queries must return the same columns in the same order, since the grid is
            ' filled by position; the '' placeholders keep PromotionID, BuyingQty and PromotionQty
            ' in place when BuyXForY is off.
            If BuyXForY Then


                strSql = "Select CentralProductCode as Code,'' AS SrNo,SupplierCode,ProductDescription,UnitOfSale,Qty,UnitPrice," & _
                        "PromotionColumn,DiscountValue ,TotalPrice,'',TempQty,ReasonForDiscount,FamilyGroupName,IsinPromotion,PromotionID,BuyingQty,PromotionQty,isNull(PriceOverride,0),WeightofItem,actualsalesprice,HASVATRELIEF,HasNoDiscount" & _
                        " from HoldSales_Dtl where Sales_OrderID=" & frm.SalesOrderRef
            Else
                strSql = "Select CentralProductCode as Code,'' AS SrNo,SupplierCode,ProductDescription,UnitOfSale,Qty,UnitPrice," & _
                        "PromotionColumn,DiscountValue ,TotalPrice,'',TempQty,ReasonForDiscount,FamilyGroupName,IsinPromotion,'','','',isNull(PriceOverride,0),WeightofItem,actualsalesprice,HASVATRELIEF,HasNoDiscount" & _
                        " from HoldSales_Dtl where Sales_OrderID=" & frm.SalesOrderRef

            End If

            ' A linked appointment with nothing left to pay loses its services discount, deposit
            ' and service lines; any other balance loads the held order in full.
            If gAppointmentSubDtlID > 0 Then
                Dim rs_Temp As New ADODB.Recordset
                rs_Temp = FetchRs("Select TotalAmount-PaidAmount as Bal,AppointmentID from Appointments_Master where AppointmentID=(Select Appointment_MasterID from Appointments_Sub_Detail where Appointment_SubDtlID=" & gAppointmentSubDtlID & ")")
                AppointmentID = rs_Temp("AppointmentID").Value

                If rs_Temp(0).Value = 0 Then
                    MsgBox("Services cannot be loaded against this Holding Order as the Payment is already Taken", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)

                    lblServices_OverallDiscount.Text = "0.00"
                    lblServices_OverallDiscount.Tag = "0.00"
                    lblDeposit.Text = "0.00"
                    UserEntered_Services_OverallDisc = False

                    ' The tag ends up holding the stored reason, replacing the 0.00 set above.
                    lblServices_OverallDiscount.Tag = rs("Services_OverallDiscount_Reason").Value

                    ' This is appended after the WHERE clause, so it must follow the query choice
                    ' above; service lines are dropped only when the appointment has no balance
                    ' left.
                    strSql += " and CentralProductCode not like 'SERVICE%'"
                End If
                rs_Temp.Close()
                rs_Temp = Nothing
            End If


            If Not IsDBNull(rs("Cust_Id").Value) Then
                If Len(rs("Cust_Id").Value) > 0 Then
                    GetCustomerDetails(rs("Cust_Id").Value)
                End If
            End If
            rs.Close()

            ' The grid is filled before the held rows are deleted, so a resumed order is loaded
            ' once and then removed from hold; it cannot be resumed again.
            FillGridFirstEmptyRow(strSql, grdSales)

            ExcuteQry_SqlConn_Scalar("Delete from HoldSales_Dtl where Sales_OrderID=" & frm.SalesOrderRef)
            ExcuteQry_SqlConn_Scalar("Delete from HoldSales_Mst where Sales_OrderID=" & frm.SalesOrderRef)

            ' Totals, customer display and row colours are refreshed only after the grid holds the
            ' resumed lines.
            FillTotals(False)
            ' The last grid row is the most recently added line.
            LineDisplay(grdSales.Rows.Count - 1)
            DisplayImage(grdSales.Rows.Count - 1)
            UpdateRowColors()
            ActivatePaymentSreen()
        End If

        txtProductCode.Focus()

        rs = Nothing

    End Sub


    Private Sub cmdNewSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewSales.Click

        If grdSales.Rows.Count > 1 Then
            Dim frm As New frmdialogForm

            frm.DIALOGINPUTS("Are you sure you want to exit the the Current Order without saving?", True, "YES", True, "NO", False)
            frm.setButtonColors = True
            frm.ShowDialog()

            If frm.ReturnedString = "YES" Then
                Dim Counter As Integer
                ' Rows start at 1 to skip the header; each line is passed to DeletedLines before
                ' the order is reset.
                For Counter = 1 To grdSales.Rows.Count - 1
                    DeletedLines(Counter)
                Next Counter
            Else
                txtProductCode.Focus()
                Exit Sub
            End If
        End If

        ' Reached either with an empty grid or after the user confirmed discarding the lines.
        IntialiseNewOrder()
        Intailise_AppointmentDetails()
        ActivatePaymentSreen()

    End Sub

    Private Sub cmdRefund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefund.Click

        ' Each of these screens is blocked unless the user holds the matching sales module right.
        If gSalesModule_Refunds = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If

        Dim frm As New frmSalesReturns
        frm.ShowDialog()
        txtProductCode.Focus()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If gSalesModule_SalesEnquiry = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If

        Dim frm As New frmSalesEnquiry
        frm.ShowDialog()
        txtProductCode.Focus()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        If gSalesModule_PettyCash = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Exit Sub
        End If

        Dim frm As New frmPettyCash
        frm.ShowDialog()
        txtProductCode.Focus()

    End Sub


    Private Sub cmdDeactivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeactivateDiscount.Click
        ' Discount stays off until activated again, for every sale that follows.
        gSalesModule_Discount = False
        txtProductCode.Focus()
        ActivatePaymentSreen()

    End Sub
    Private Sub LoadBiometric()

        If HasBiometric = "Yes" And HasBiometricOnTill = True Then
            Dim frm As New frmBiometricCall
            frm.ShowDialog()
        End If

    End Sub
    Private Sub cmdActivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateDiscount.Click

        ' The biometric prompt appears only when biometrics are set to Yes and enabled on this
        ' till.
        LoadBiometric()

        Dim frm As New frmActivateDiscount
        frm.ShowDialog()

        txtProductCode.Focus()
        ActivatePaymentSreen()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' With log out after transaction set, the form closes without asking and without passing
        ' the grid lines to DeletedLines.
        If gLogOutAfterTransaction Then

            Close()

            NewMainScreen.mnuLogOut_Click(Nothing, Nothing)

            Exit Sub
        End If

        Dim frm As New frmdialogForm
        frm.setButtonColors = True

        frm.DIALOGINPUTS("Are you sure you want to logout?", True, "YES", True, "NO", False)
        frm.ShowDialog()

        If frm.ReturnedString = "YES" Then

            ' Lines are passed to DeletedLines before the screen closes so the discarded order is
            ' handled like a new sale.
            If grdSales.Rows.Count > 1 Then
                Dim Counter As Integer
                For Counter = 1 To grdSales.Rows.Count - 1
                    DeletedLines(Counter)
                Next Counter
            End If

            ' The closing message is shown only when one is configured.
            If getStringValue(CustomerDisplayClosingMessage, True) <> "" Then
                LineDisplayText(GetLineDisplayText(CustomerDisplayClosingMessage), "", False)
            End If

            Close()
            NewMainScreen.mnuLogOut_Click(Nothing, Nothing)
        Else
            txtProductCode.Focus()
        End If

    End Sub


    Private Sub cmdMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    cmdMisc.Click, cmdMiscNonVAT.Click, cmdPayOut.Click, cmdPayPoint.Click, cmdPayzone.Click

        ' The scale group goes to the back so the misc panel can be shown above it.
        grpWeighingScale.SendToBack()


        ' Without the misc right none of the five buttons opens the panel.
        If gSalesModule_AddMiscellaneous = False Then
            MsgBox(gAccessRights_Command, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            txtProductCode.Focus()
            Exit Sub
        Else
            Dim Button1 As Button
            Button1 = DirectCast(sender, Button)


            ' Dispatch goes by control name, so renaming a button breaks it; if no name matches,
            ' ClickedButton keeps its previous value and the panel still opens.
            If Button1.Name = "cmdMisc" Then
                If MiscProductDefined = False Then
                    OkMsg("Please enter the Product 9999 as VAT Miscellaneous Item into the System")
                    txtProductCode.Focus()
                    Exit Sub
                Else
                    MiscCtrl1.ClickedButton = "VAT"
                End If
            ElseIf Button1.Name = "cmdMiscNonVAT" Then
                If NonMiscProductDefined = False Then
                    OkMsg("Please enter the Product 0000 as Zero VAT Rated Miscellaneous Item into the System")
                    txtProductCode.Focus()
                    Exit Sub
                Else
                    MiscCtrl1.ClickedButton = "NON VAT"
                End If
            ElseIf Button1.Name = "cmdPayOut" Then
                If PayoutProductDefined = False Then
                    OkMsg("Please enter the Product 1111 as Pay Out into the System")
                    txtProductCode.Focus()
                    Exit Sub
                Else
                    MiscCtrl1.ClickedButton = "Pay out"
                End If
            ElseIf Button1.Name = "cmdPayPoint" Then
                If PaypointProductDefined = False Then
                    OkMsg("Please enter the Product 22222222 as Pay point into the System")
                    txtProductCode.Focus()
                    Exit Sub
                Else
                    MiscCtrl1.ClickedButton = "Pay point"
                    MiscCtrl1.txtDescription.Text = "Pay point"
                End If
            ElseIf Button1.Name = "cmdPayzone" Then
                If PayzoneProductDefined = False Then
                    OkMsg("Please enter the Product 33333333 as Pay zone into the System")
                    txtProductCode.Focus()
                    Exit Sub
                Else
                    MiscCtrl1.ClickedButton = "Pay zone"
                    MiscCtrl1.txtDescription.Text = "Pay zone"
                End If

            End If


            sethotkeycolors(Button1)

            ' The clicked button's name is kept so later handling knows which item type is being
            ' entered.
            ClickedHotKeyMenu = Button1.Name

            MiscCtrl1.BringToFront()
            MiscCtrl1.Visible = True
            MiscCtrl1.LoadButtons()
            txtProductCode.Focus()

        End If

    End Sub


    Private Sub UpdateMultipleProducts(ByVal CentralCode As String, ByVal Qty As Decimal, ByVal salesID As Decimal)
        modSalesScreenSteps.UpdateMultipleProducts(CentralCode, Qty, salesID, ShopLocation)
    End Sub
    Private Sub cmdAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAppointments.Click

    End Sub

    Private Sub DisplayImage(ByVal RowNum As Integer)


    End Sub

    Private Sub cmdOpenCashDrawer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenCashDrawer.Click

        Dim rs As New ADODB.Recordset
        ' The drawer opens only if this till has a TillSettings row; its Sales value is passed to
        ' the drawer report.
        rs = FetchRs("Select Sales from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")

        If Not rs.EOF Then
            OpenCashDrawerNew("..\OpenCashDrawer.rpt", rs(0).Value, False)
        End If
        rs.Close()
        rs = Nothing
        txtProductCode.Focus()


    End Sub


    Private Sub cmdCategoryUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategoryUp.Click
        Dim temp As Short = 48

        If ApplyNewSize = True Then
            temp = 72
        End If

        If ScreenResolution <> 1 Then
            ' AutoScrollPosition reads back negative but is set with positive values, hence the
            ' negation; e.g. Y -96 with a 48 pixel step at resolution 1.5 gives 96 - 72 = 24.
            pnlCategory_2.AutoScrollPosition = New System.Drawing.Point(0, -(pnlCategory_2.AutoScrollPosition.Y) - (CInt(temp * ScreenResolution)))
        Else
            pnlCategory_2.AutoScrollPosition = New System.Drawing.Point(0, -(pnlCategory_2.AutoScrollPosition.Y) - temp)
        End If

        txtProductCode.Focus()

    End Sub

    Private Sub cmdCategoryDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCategoryDown.Click
        Dim temp As Short = 48

        If ApplyNewSize = True Then
            temp = 72
        End If

        If ScreenResolution <> 1 Then
            ' Same sign rule as scrolling up, but the step is added, e.g. Y -24 with a 48 pixel
            ' step gives 72.
            pnlCategory_2.AutoScrollPosition = New System.Drawing.Point(0, -(pnlCategory_2.AutoScrollPosition.Y) + (CInt(temp * ScreenResolution)))
        Else
            pnlCategory_2.AutoScrollPosition = New System.Drawing.Point(0, -(pnlCategory_2.AutoScrollPosition.Y) + temp)
        End If

        txtProductCode.Focus()

    End Sub

    Private Sub LoadingButtons1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
