''' <summary>
''' End of day cash-up of one till for one day: the cash counted (denominations from Currency_HotKeys times the number
''' of each) against what the day's takings say should be there: the cash payments less change, petty cash in less out,
''' and the cash drawer's float, cash in, cash out and banked amounts. The day's sales and every payment type's total
''' are listed. Save writes EndDay_BalancingMst with its lines (EndDay_BalancingDtl), which the End Of Day Balancing
''' report and the sales enquiry's end-of-day receipt print from.
''' </summary>
Public Class frmEndOfDayBalancing

    ''' <summary>
    ''' Blind cash-up (frmEndOfDayBalancing_verification): the expected figures stay hidden until the cash is counted.
    ''' </summary>
    Protected BlindCount As Boolean = False
    Private Calculated As Boolean = False

    Private Sub frmEndOfDayBalancing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbTillNo, "Select TillNo from TillSettings order by TillNo")
        cmbTillNo.Text = Appinfo(4)
        dtpDate.Value = Today
        Dim dt As DataTable = LoadDataTable("Select CurrencyID,CurrencyDisplayText,CurrencyValue,0 as Qty,0.0 as Amount from Currency_HotKeys order by CurrencyValue desc")
        ShowTable(grdDenominations, dt, "Denomination", "Value", "Qty", "Amount")
        grdDenominations.AllowEditing = True
        grdTotals.Rows.Count = 1
        txtFloat.Text = "0.00"
        grdTotals.Visible = Not BlindCount
    End Sub

    Private Sub grdDenominations_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDenominations.BeforeEdit
        ' Only the number of each denomination is keyed in.
        If e.Col <> 3 Then e.Cancel = True
    End Sub

    Private Sub grdDenominations_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdDenominations.AfterEdit
        If Not IsNumeric(grdDenominations(e.Row, 3)) Then grdDenominations(e.Row, 3) = 0
        grdDenominations(e.Row, 4) = Format(getDecimalValue(grdDenominations(e.Row, 2)) * getDecimalValue(grdDenominations(e.Row, 3)), "0.00")
        Dim Counted As Decimal = 0
        For i As Integer = 1 To grdDenominations.Rows.Count - 1
            Counted += getDecimalValue(grdDenominations(i, 4))
        Next
        lblCashCounted.Text = Format(Counted, "0.00")
        If Calculated Then lblDifference.Text = Format(Counted - getDecimalValue(lblCashExpected.Text), "0.00")
    End Sub

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        If Trim(cmbTillNo.Text) = "" Then
            MsgBox("Till Number needs to be selected", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If BlindCount And getDecimalValue(lblCashCounted.Text) = 0 Then
            MsgBox("Please count the cash in the drawer first", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim FromDate As Date = dtpDate.Value.Date, ToDate As Date = dtpDate.Value.Date.AddDays(1)
        Dim Till As String = Trim(cmbTillNo.Text)

        Dim dt As DataTable = ParamTable("Select 0 as ID,PaymentType,sum(Payment_Amount) as Amount,sum(isNull(Change,0)) as Change from Payment_Details " & _
                                         "where TillNo=@p0 and Payment_Date>=@p1 and Payment_Date<@p2 group by PaymentType order by PaymentType", Till, FromDate, ToDate)
        Dim CashExpected As Decimal = 0
        grdTotals.Rows.Count = 1
        grdTotals.Cols.Count = 3
        grdTotals.Cols(0).Visible = False
        grdTotals.Cols(1).Caption = "Taken"
        grdTotals.Cols(1).Width = 180
        grdTotals.Cols(2).Caption = "Amount"
        For Each r As DataRow In dt.Rows
            Dim Amount As Decimal = getDecimalValue(r("Amount"))
            If UCase(getStringValue(r("PaymentType"))) = "CASH" Then
                Amount -= getDecimalValue(r("Change"))
                CashExpected += Amount
            End If
            AddTotalsLine(getStringValue(r("PaymentType")), Amount)
        Next

        Dim PettyCash As Decimal = getDecimalValue(ParamTable("Select sum(case when TransactionType='Paid In' then Amount else -Amount end) from PettyCash " & _
                                                             "where TillNo=@p0 and TransactionDateTime>=@p1 and TransactionDateTime<@p2", Till, FromDate, ToDate).Rows(0)(0))
        AddTotalsLine("Petty Cash", PettyCash)
        CashExpected += PettyCash
        Dim Drawer As Decimal = getDecimalValue(ParamTable("Select sum(case when TransactionType in ('Float','Cash In') then Amount else -Amount end) from CashDrawer_BankedAmt " & _
                                                           "where TillNo=@p0 and TransactionDateTime>=@p1 and TransactionDateTime<@p2", Till, FromDate, ToDate).Rows(0)(0))
        AddTotalsLine("Cash Drawer", Drawer)
        CashExpected += Drawer

        lblTotalSales.Text = Format(getDecimalValue(ParamTable("Select sum(TotalBillAmount) from Sales_Mst where TillNo=@p0 and Sales_OrderDate>=@p1 and Sales_OrderDate<@p2", _
                                                               Till, FromDate, ToDate).Rows(0)(0)), "0.00")
        lblCashExpected.Text = Format(CashExpected, "0.00")
        lblDifference.Text = Format(getDecimalValue(lblCashCounted.Text) - CashExpected, "0.00")
        grdTotals.Visible = True
        Calculated = True
    End Sub

    Private Sub AddTotalsLine(ByVal Caption As String, ByVal Amount As Decimal)
        grdTotals.Rows.Add()
        grdTotals(grdTotals.Rows.Count - 1, 1) = Caption
        grdTotals(grdTotals.Rows.Count - 1, 2) = Format(Amount, "0.00")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not Calculated Then
            MsgBox("Please Calculate the day's totals first", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Not IsNumeric(txtFloat.Text) Then txtFloat.Text = "0.00"
        If MsgBox("Are you sure you want to save the End Of Day Balancing?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.No Then Exit Sub

        Dim BalancingID As Long = GetMaxID("EndDay_BalancingMst")
        Dim Payouts As Decimal = 0
        For i As Integer = 1 To grdTotals.Rows.Count - 1
            If grdTotals(i, 1) = "Petty Cash" Then Payouts = -getDecimalValue(grdTotals(i, 2))
        Next
        ParamExecute("Insert into EndDay_BalancingMst(DailyBalancingId,TillNo,DailyBalancingDateTime,BalancingForDate,UserID,TotalSales,CashExpected,CashCounted,Difference,Payouts,FloatCarriedFwd,Br_Code) " & _
                     "values (@p0,@p1,getdate(),@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)", BalancingID, Trim(cmbTillNo.Text), dtpDate.Value.Date, getStringValue(gUserID), _
                     getDecimalValue(lblTotalSales.Text), getDecimalValue(lblCashExpected.Text), getDecimalValue(lblCashCounted.Text), getDecimalValue(lblDifference.Text), _
                     Payouts, CDec(txtFloat.Text), getStringValue(gBranchCode))
        For i As Integer = 1 To grdDenominations.Rows.Count - 1
            If getDecimalValue(grdDenominations(i, 3)) <> 0 Then
                ParamExecute("Insert into EndDay_BalancingDtl(DailyBalancingId,LineType,Description,UnitValue,Qty,Amount) values (@p0,'Denomination',@p1,@p2,@p3,@p4)", _
                             BalancingID, getStringValue(grdDenominations(i, 1)), getDecimalValue(grdDenominations(i, 2)), getDecimalValue(grdDenominations(i, 3)), getDecimalValue(grdDenominations(i, 4)))
            End If
        Next
        For i As Integer = 1 To grdTotals.Rows.Count - 1
            ParamExecute("Insert into EndDay_BalancingDtl(DailyBalancingId,LineType,Description,UnitValue,Qty,Amount) values (@p0,'Taken',@p1,0,0,@p2)", _
                         BalancingID, getStringValue(grdTotals(i, 1)), getDecimalValue(grdTotals(i, 2)))
        Next
        MsgBox("End Of Day Balancing saved, Reference " & BalancingID, MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmEndOfDayBalancing_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The main menu keeps one end-of-day screen and makes a new one when this one has gone.
        If NewEndOftheDay Is Me Then NewEndOftheDay = Nothing
    End Sub
End Class
