''' <summary>
''' Loyalty settings the tills read: whether loyalty is on (General_ReasonList 'HasLoyalty'), the money spent for one
''' point (Customer_Loyality_Settings.Valuefor1Point) and the points worth one unit of money (NumberofPointsfor1Value).
''' Each change is logged in Loyality_Settings_Log (shown by Log).
''' </summary>
Public Class frmCustomerLoyalitySettings
    Private OldHasLoyalty As String = "No", OldValueFor1Point As String = "0", OldPointsFor1Value As String = "0"

    Private Sub frmCustomerLoyalitySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Dim dt As DataTable = LoadDataTable("Select Reason from General_ReasonList where TableLinkedTo='HasLoyalty'")
        If dt.Rows.Count > 0 Then OldHasLoyalty = getStringValue(dt.Rows(0)(0))
        dt = LoadDataTable("Select Valuefor1Point,NumberofPointsfor1Value from Customer_Loyality_Settings")
        If dt.Rows.Count > 0 Then
            OldValueFor1Point = CStr(getDecimalValue(dt.Rows(0)(0)))
            OldPointsFor1Value = CStr(getDecimalValue(dt.Rows(0)(1)))
        End If
        chkHasLoyalty.Checked = (OldHasLoyalty = "Yes")
        txtValueFor1Point.Text = OldValueFor1Point
        txtPointsFor1Value.Text = OldPointsFor1Value
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not IsNumeric(txtValueFor1Point.Text) OrElse CDec(txtValueFor1Point.Text) < 0 Then
            MsgBox("Please enter the Value for 1 Point", MsgBoxStyle.Information, AppTitle)
            txtValueFor1Point.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtPointsFor1Value.Text) OrElse CDec(txtPointsFor1Value.Text) < 0 Then
            MsgBox("Please enter the Number of Points for 1 Value", MsgBoxStyle.Information, AppTitle)
            txtPointsFor1Value.Focus()
            Exit Sub
        End If
        Dim HasLoyaltyValue As String = IIf(chkHasLoyalty.Checked, "Yes", "No")
        ParamExecute("Delete from General_ReasonList where TableLinkedTo='HasLoyalty'")
        ParamExecute("Insert into General_ReasonList(Reason,TableLinkedTo) values (@p0,'HasLoyalty')", HasLoyaltyValue)
        ParamExecute("Delete from Customer_Loyality_Settings")
        ParamExecute("Insert into Customer_Loyality_Settings(Valuefor1Point,NumberofPointsfor1Value) values (@p0,@p1)", CDec(txtValueFor1Point.Text), CDec(txtPointsFor1Value.Text))
        LogChange("Loyalty Active", OldHasLoyalty, HasLoyaltyValue)
        LogChange("Value for 1 Point", OldValueFor1Point, CStr(CDec(txtValueFor1Point.Text)))
        LogChange("Number of Points for 1 Value", OldPointsFor1Value, CStr(CDec(txtPointsFor1Value.Text)))
        HasLoyalty = HasLoyaltyValue
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

    Private Sub LogChange(ByVal ColumnName As String, ByVal ChangedFrom As String, ByVal ChangedTo As String)
        If ChangedFrom = ChangedTo Then Exit Sub
        ParamExecute("Insert into Loyality_Settings_Log(ChangedColumn,ChangedFrom,ChangedTo,ChangedDateTime,ChangedBy) values (@p0,@p1,@p2,getdate(),@p3)", _
                     ColumnName, ChangedFrom, ChangedTo, getStringValue(gUserID))
    End Sub

    Private Sub cmdLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLog.Click
        Dim frm As New frmCustomerLoyalityLog
        frm.ShowDialog()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
