''' <summary>
''' Cash put into or taken out of the till's drawer (float, banked, cash in, cash out), one CashDrawer_BankedAmt row
''' each, listed by date (View_CashDrawer, the Cash Drawer Transactions report). Open Drawer opens the drawer as the
''' sales screens do (OpenCashDrawerNew), which logs a "No Sale" opening in CashDrawer_Log.
''' </summary>
Public Class frmCashDrawer

    Private Sub frmCashDrawer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        cmbTransactionType.Items.AddRange(New Object() {"Float", "Cash In", "Cash Out", "Banked"})
        cmbTransactionType.SelectedIndex = 0
        dtpFromDate.Value = Today
        dtpToDate.Value = Today
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not IsNumeric(txtAmount.Text) OrElse CDec(txtAmount.Text) <= 0 Then
            MsgBox("Please enter the Amount", MsgBoxStyle.Information, AppTitle)
            txtAmount.Focus()
            Exit Sub
        End If
        ParamExecute("Insert into CashDrawer_BankedAmt(TransactionDateTime,TransactionType,Amount,Notes,TillNo,UserID,Br_Code) values (getdate(),@p0,@p1,@p2,@p3,@p4,@p5)", _
                     cmbTransactionType.Text, CDec(txtAmount.Text), txtNotes.Text, Appinfo(4), getStringValue(gUserID), getStringValue(gBranchCode))
        txtAmount.Text = ""
        txtNotes.Text = ""
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdOpenDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDrawer.Click
        OpenCashDrawerNew("Sales", "No Sale")
        MsgBox("Cash Drawer opened", MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowTable(grdCashDrawer, ParamTable("Select CashDrawer_BankedAmtID,TransactionDateTime,TransactionType,Amount,Notes,TillNo,UserID from CashDrawer_BankedAmt " & _
                                            "where TransactionDateTime>=@p0 and TransactionDateTime<@p1 order by TransactionDateTime", dtpFromDate.Value.Date, dtpToDate.Value.Date.AddDays(1)), _
                  "Date/Time", "Type", "Amount", "Notes", "Till", "User")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCashDrawer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If NewCashDrawer Is Me Then NewCashDrawer = Nothing
    End Sub
End Class
