''' <summary>
''' Sets the exchange rate of each currency (ExchangeRates); every change is kept in
''' ExchangeRates_Log, which frmExchangeRateLog lists.
''' </summary>
Public Class frmExchangeRateScreen

    Private Sub frmExchangeRateScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        FillCombo1(cmbCurrency, "Select distinct CurrencyDisplay from ExchangeRates order by CurrencyDisplay")
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
        Dim cmd As New SqlClient.SqlCommand("Select ExchangeRate from ExchangeRates where CurrencyDisplay=@cur")
        cmd.Parameters.AddWithValue("@cur", cmbCurrency.Text)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        txtExchangeRate.Text = IIf(dt.Rows.Count > 0, getStringValue(dt.Rows(0)(0), True), "")
    End Sub

    Private Sub txtExchangeRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExchangeRate.KeyPress
        onlyNumbers(txtExchangeRate, e, False, True)
    End Sub

    ''' <summary>
    ''' Saves the rate of the shown currency (adding a new currency) and logs the change.
    ''' </summary>
    Friend Function SaveExchangeRate() As Boolean
        If Vldn_CheckNotNull(cmbCurrency, "Currency") = False Then Return False
        If Vldn_CheckNotNull(txtExchangeRate, "Exchange Rate") = False Then Return False
        If Vldn_CheckAmount(txtExchangeRate, "Exchange Rate") = False Then Return False
        Dim cmd As New SqlClient.SqlCommand("Select CurrencyDisplay from ExchangeRates where CurrencyDisplay=@cur")
        cmd.Parameters.AddWithValue("@cur", cmbCurrency.Text)
        cmd.Parameters.AddWithValue("@rate", CDec(txtExchangeRate.Text))
        cmd.Parameters.AddWithValue("@user", getStringValue(gUserID, True))
        If LoadDataTableParameterised(cmd).Rows.Count = 0 Then
            cmd.CommandText = "Insert into ExchangeRates (CurrencyDisplay,ExchangeRate) values (@cur,@rate)"
        Else
            cmd.CommandText = "Update ExchangeRates set ExchangeRate=@rate where CurrencyDisplay=@cur"
        End If
        ExecuteParameterised(cmd)
        cmd.CommandText = "Insert into ExchangeRates_Log (CurrencyValue,ExchangeRate,ModifiedBy,ModifiedDateTime) values (@cur,@rate,@user,getdate())"
        ExecuteParameterised(cmd)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveExchangeRate()
    End Sub

    Private Sub cmdLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLog.Click
        Dim i As New frmExchangeRateLog()
        i.MdiParent = NewMainScreen
        i.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
