''' <summary>
''' The notes and coins counted at end of day and offered on the cash payment screen (Currency_HotKeys): a caption and
''' a value each.
''' </summary>
Public Class frmDenominationsList

    Private Sub frmDenominationsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillDenominations()
    End Sub

    Private Sub FillDenominations()
        ShowTable(grdDenominations, LoadDataTable("Select CurrencyID,CurrencyDisplayText,CurrencyValue from Currency_HotKeys order by CurrencyValue desc"), "Denomination", "Value")
        txtDisplayText.Text = ""
        txtValue.Text = ""
    End Sub

    Private Sub grdDenominations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDenominations.Click
        If SelectedRowID(grdDenominations) = 0 Then Exit Sub
        txtDisplayText.Text = getStringValue(grdDenominations(grdDenominations.Row, 1))
        txtValue.Text = getStringValue(grdDenominations(grdDenominations.Row, 2))
    End Sub

    Private Function ValidateForm() As Boolean
        If Trim(txtDisplayText.Text) = "" Then
            MsgBox("Please enter the Denomination", MsgBoxStyle.Information, AppTitle)
            txtDisplayText.Focus()
            Return False
        End If
        If Not IsNumeric(txtValue.Text) OrElse CDec(txtValue.Text) <= 0 Then
            MsgBox("Please enter the Value", MsgBoxStyle.Information, AppTitle)
            txtValue.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Not ValidateForm() Then Exit Sub
        ParamExecute("Insert into Currency_HotKeys(CurrencyID,CurrencyDisplayText,CurrencyValue) values ((Select isNull(max(CurrencyID),0)+1 from Currency_HotKeys),@p0,@p1)", Trim(txtDisplayText.Text), CDec(txtValue.Text))
        FillDenominations()
    End Sub

    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click
        If SelectedRowID(grdDenominations) = 0 Then
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Not ValidateForm() Then Exit Sub
        ParamExecute("Update Currency_HotKeys set CurrencyDisplayText=@p0,CurrencyValue=@p1 where CurrencyID=@p2", Trim(txtDisplayText.Text), CDec(txtValue.Text), SelectedRowID(grdDenominations))
        FillDenominations()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If SelectedRowID(grdDenominations) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ParamExecute("Delete from Currency_HotKeys where CurrencyID=@p0", SelectedRowID(grdDenominations))
            FillDenominations()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
