''' <summary>
''' Petty cash paid out of (or into) the till, with a reason from the Petty Cash Reasons List, one PettyCash row each;
''' the day's entries are listed with their total (paid out counts negative).
''' </summary>
Public Class frmPettyCash

    Private Sub frmPettyCash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbReason, "Select Reason from General_ReasonList where TableLinkedTo='Petty Cash Reasons List' order by Reason")
        cmbTransactionType.Items.AddRange(New Object() {"Paid Out", "Paid In"})
        cmbTransactionType.SelectedIndex = 0
        dtpDate.Value = Today
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(cmbReason.Text) = "" Then
            MsgBox("Please select the Reason", MsgBoxStyle.Information, AppTitle)
            cmbReason.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtAmount.Text) OrElse CDec(txtAmount.Text) <= 0 Then
            MsgBox("Please enter the Amount", MsgBoxStyle.Information, AppTitle)
            txtAmount.Focus()
            Exit Sub
        End If
        ParamExecute("Insert into PettyCash(TransactionDateTime,ReasonForTransaction,TransactionType,Amount,Notes,TillNo,UserID,Br_Code) values (getdate(),@p0,@p1,@p2,@p3,@p4,@p5,@p6)", _
                     Trim(cmbReason.Text), cmbTransactionType.Text, CDec(txtAmount.Text), txtNotes.Text, Appinfo(4), getStringValue(gUserID), getStringValue(gBranchCode))
        ' The till prints the entry (rptPettyCash) on its receipt printer (TillSettings.Sales).
        Dim PettyCashID As Long = CLng(getDecimalValue(ParamTable("Select max(PettyCashID) from PettyCash where TillNo=@p0", Appinfo(4)).Rows(0)(0)))
        Dim Printer As DataTable = ParamTable("Select Sales from TillSettings where TillNo=@p0", Appinfo(4))
        If Printer.Rows.Count > 0 Then PrintReporttoPrinter("Select * from PettyCash where PettyCashID=" & PettyCashID, "..\rptPettyCash.rpt", getStringValue(Printer.Rows(0)(0), True))
        txtAmount.Text = ""
        txtNotes.Text = ""
        dtpDate.Value = Today
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim dt As DataTable = ParamTable("Select PettyCashID,TransactionDateTime,ReasonForTransaction,TransactionType,Amount,Notes,TillNo,UserID from PettyCash " & _
                                         "where TransactionDateTime>=@p0 and TransactionDateTime<@p1 order by TransactionDateTime", dtpDate.Value.Date, dtpDate.Value.Date.AddDays(1))
        ShowTable(grdPettyCash, dt, "Date/Time", "Reason", "Type", "Amount", "Notes", "Till", "User")
        Dim Total As Decimal = 0
        For Each r As DataRow In dt.Rows
            Total += IIf(getStringValue(r("TransactionType")) = "Paid In", 1, -1) * getDecimalValue(r("Amount"))
        Next
        lblTotal.Text = "Total: " & Format(Total, "0.00")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
