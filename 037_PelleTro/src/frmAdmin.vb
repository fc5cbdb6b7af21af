''' <summary>
''' The sales screens' Admin button: the till's X reading (the takings since the last Z reading, printed, nothing reset) and
''' Z reading (the same printed, then the till's LastZReading set, which starts the next period). Both print through the
''' summary report (ModReports.PrintReporttoPrinterSubReport_sqlconn_SalessummaryorxzReadings) on the till's Sales printer.
''' </summary>
Public Class frmAdmin

    Private Sub frmAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A user denied the X reading at login (gsalesModule_DisableXReading) cannot run it here.
        cmdXReading.Enabled = Not gsalesModule_DisableXReading
    End Sub

    Private Sub cmdXReading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXReading.Click
        PrintReading("X Reading")
    End Sub

    Private Sub cmdZReading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZReading.Click
        If MsgBox("A Z Reading closes the till's takings. Continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then Exit Sub
        PrintReading("Z Reading")
        ParamExecute("Update TillSettings set LastZReading=getdate() where TillNo=@p0", Appinfo(4))
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The period is the till's sales after its LastZReading (all of them before the first Z reading); with
    ''' ResetXReadingbyDay = "Yes" it is also kept to today.
    ''' </summary>
    Private Sub PrintReading(ByVal ReadingName As String)
        Dim Till As String = FixQuotes(Appinfo(4))
        Dim SalesWhere As String = "TillNo='" & Till & "' and Sales_OrderDate>isNull((Select LastZReading from TillSettings where TillNo='" & Till & "'),'2000-01-01')"
        Dim PaymentsWhere As String = "TillNo='" & Till & "' and Payment_Date>isNull((Select LastZReading from TillSettings where TillNo='" & Till & "'),'2000-01-01')"
        Dim PayOutWhere As String = "TillNo='" & Till & "' and TransactionDateTime>isNull((Select LastZReading from TillSettings where TillNo='" & Till & "'),'2000-01-01')"
        If ResetXReadingbyDay = "Yes" Then
            SalesWhere &= " and datediff(day,Sales_OrderDate,getdate())=0"
            PaymentsWhere &= " and datediff(day,Payment_Date,getdate())=0"
            PayOutWhere &= " and datediff(day,TransactionDateTime,getdate())=0"
        End If

        Dim PrinterName As String = ""
        Dim dt As DataTable = ParamTable("Select Sales from TillSettings where TillNo=@p0", Appinfo(4))
        If dt.Rows.Count > 0 Then PrinterName = getStringValue(dt.Rows(0)(0), True)

        PrintReporttoPrinterSubReport_sqlconn_SalessummaryorxzReadings( _
            "Select '" & ReadingName & "' as ReadingName,'" & Till & "' as TillNo,getdate() as ReadingDateTime,count(*) as Transactions,isNull(sum(TotalBillAmount),0) as TotalSales,isNull(sum(VatTotal),0) as VatTotal from Sales_Mst where " & SalesWhere, _
            "..\crptSalesSummaryReport.rpt", PrinterName, 1, _
            "BranchInformation", "Select * from Branch_Information", _
            "", "", _
            "Takings", "Select PaymentType,sum(Payment_Amount-isNull(Change,0)) as Amount from Payment_Details where " & PaymentsWhere & " group by PaymentType", _
            "", "", _
            IIf(ExcludePayOut_SalesSummary = "Yes", "", "PayOut"), "Select ReasonForTransaction,TransactionType,sum(Amount) as Amount from PettyCash where " & PayOutWhere & " group by ReasonForTransaction,TransactionType", _
            Parameter:=ReadingName)
    End Sub

End Class
