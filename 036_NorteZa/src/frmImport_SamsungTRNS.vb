''' <summary>
''' A handheld's stock count file (one barcode and counted quantity a line, separated by a comma, semicolon or
''' tab) is read and shown against the stock at the location; Update Stock sets the stock there to the
''' counts ('Stock Take').
''' Lines: 0 -, 1 SrNo, 2 barcode, 3 product code, 4 description, 5 counted qty, 6 current qty.
''' </summary>
Public Class frmImport_SamsungTRNS

    Private Sub frmImport_SamsungTRNS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillLocationsCombo(cmbLocation)
        grdImport.Rows.Count = 1
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Handheld files (*.txt;*.csv;*.trn)|*.txt;*.csv;*.trn|All files (*.*)|*.*"
        If dlg.ShowDialog() = DialogResult.OK Then txtFileName.Text = dlg.FileName
    End Sub

    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        If Not IO.File.Exists(txtFileName.Text) Then
            MsgBox("Please select the file", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        grdImport.Rows.Count = 1
        Dim Missing As String = ""
        For Each FileLine As String In IO.File.ReadAllLines(txtFileName.Text)
            Dim f() As String = FileLine.Split(New Char() {","c, ";"c, ControlChars.Tab})
            If f.Length < 2 OrElse Trim(f(0)) = "" OrElse Not IsNumeric(f(1)) Then Continue For
            Dim Product As DataRow = ProductByCode(f(0))
            If Product Is Nothing Then
                Missing = Missing & vbNewLine & Trim(f(0))
                Continue For
            End If
            grdImport.Rows.Add()
            Dim r As Integer = grdImport.Rows.Count - 1
            grdImport(r, 1) = r
            grdImport(r, 2) = Trim(f(0))
            grdImport(r, 3) = Product(0)
            grdImport(r, 4) = Product(1)
            grdImport(r, 5) = CDec(Val(f(1)))
        Next
        ShowCurrentQtys()
        If Missing <> "" Then MsgBox("Barcodes that doesn't exist:" & Missing, MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged
        ShowCurrentQtys()
    End Sub

    Private Sub ShowCurrentQtys()
        For r As Integer = 1 To grdImport.Rows.Count - 1
            grdImport(r, 6) = getDecimalValue(ParamScalar("Select isNull(sum(Quantity),0) from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", grdImport(r, 3), cmbLocation.Text))
        Next
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If grdImport.Rows.Count < 2 Then
            MsgBox("Please load the file", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        ShowCurrentQtys()
        For r As Integer = 1 To grdImport.Rows.Count - 1
            Dim Diff As Decimal = getDecimalValue(grdImport(r, 5)) - getDecimalValue(grdImport(r, 6))
            If Diff <> 0 Then AddOrDeductStock(grdImport(r, 3), Diff, cmbLocation.Text, "Stock Take", IO.Path.GetFileName(txtFileName.Text))
        Next
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        ShowCurrentQtys()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
