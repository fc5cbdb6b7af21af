Imports System.Drawing.Printing

''' <summary>
''' The settings of each till (TillSettings, one row per TillNo): the printers each receipt goes
''' to and the card payment gateway. Opens on this machine's till (TillNo setting).
''' </summary>
Public Class frmPrinterSettings

    Private Function PrinterCombos() As ComboBox()
        Return New ComboBox() {cmbSales, cmbRefund, cmbCard, cmbA4sales, cmbPicking, cmbBarCodePrinter}
    End Function

    Private Sub frmPrinterSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        For Each cmb As ComboBox In PrinterCombos()
            For Each PrinterName As String In PrinterSettings.InstalledPrinters
                cmb.Items.Add(PrinterName)
            Next
        Next
        cmbPaymentGateway.Items.AddRange(New Object() {"", "YESPAY", "COMMIDEA", "SENTINEL", "BARCLAYS"})
        FillCombo1(cmbTillNo, "Select distinct TillNo from TillSettings order by TillNo")
        cmbTillNo.Text = Appinfo(4)
        ShowTill()
    End Sub

    Private Sub cmbTillNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTillNo.SelectedIndexChanged
        ShowTill()
    End Sub

    Private Function TillRow() As DataTable
        Dim cmd As New SqlClient.SqlCommand("Select * from TillSettings where TillNo=@till")
        cmd.Parameters.AddWithValue("@till", cmbTillNo.Text)
        Return LoadDataTableParameterised(cmd)
    End Function

    ''' <summary>
    ''' Shows the chosen till's row; a till with no row shows empty settings.
    ''' </summary>
    Private Sub ShowTill()
        Dim dt As DataTable = TillRow()
        For Each cmb As ComboBox In PrinterCombos()
            cmb.Text = IIf(dt.Rows.Count > 0, getStringValue(dt.Rows(0)(cmb.Name.Substring(3)), True), "")
        Next
        If dt.Rows.Count > 0 Then
            cmbPaymentGateway.Text = getStringValue(dt.Rows(0)("PaymentGateway"), True)
            txtTerminalIP.Text = getStringValue(dt.Rows(0)("TerminalIP"), True)
            chkChipandPinActive.Checked = getBooleanValue(dt.Rows(0)("ChipandPinActive"))
        Else
            cmbPaymentGateway.Text = ""
            txtTerminalIP.Text = ""
            chkChipandPinActive.Checked = False
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the shown settings to the till's row, adding the row for a new till number.
    ''' </summary>
    Friend Function SaveTillSettings() As Boolean
        If Vldn_CheckNotNull(cmbTillNo, "Till No") = False Then Return False
        Dim cmd As New SqlClient.SqlCommand
        If TillRow().Rows.Count = 0 Then
            cmd.CommandText = "Insert into TillSettings (TillNo,Sales,Refund,Card,A4sales,Picking,BarCodePrinter,PaymentGateway,TerminalIP,ChipandPinActive) values (@till,@Sales,@Refund,@Card,@A4sales,@Picking,@BarCodePrinter,@gateway,@ip,@chip)"
        Else
            cmd.CommandText = "Update TillSettings set Sales=@Sales,Refund=@Refund,Card=@Card,A4sales=@A4sales,Picking=@Picking,BarCodePrinter=@BarCodePrinter,PaymentGateway=@gateway,TerminalIP=@ip,ChipandPinActive=@chip where TillNo=@till"
        End If
        cmd.Parameters.AddWithValue("@till", cmbTillNo.Text)
        For Each cmb As ComboBox In PrinterCombos()
            cmd.Parameters.AddWithValue("@" & cmb.Name.Substring(3), cmb.Text)
        Next
        cmd.Parameters.AddWithValue("@gateway", cmbPaymentGateway.Text)
        cmd.Parameters.AddWithValue("@ip", txtTerminalIP.Text)
        cmd.Parameters.AddWithValue("@chip", chkChipandPinActive.Checked)
        ExecuteParameterised(cmd)
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveTillSettings()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmPrinterSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        NewTillSettings = Nothing
    End Sub
End Class
