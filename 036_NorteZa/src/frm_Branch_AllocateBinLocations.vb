''' <summary>
''' Splits a received quantity of one product over branches and their locations, for orders placed for
''' several branches. The caller reads AllocatedLocations: branch¬¬location¬¬qty per line, joined by ~~
''' (empty when cancelled). Mode Modify shows a split already made.
''' Lines: 0 -, 1 SrNo, 2 branch, 3 location, 4 qty; the last line stays empty for the next one.
''' </summary>
Public Class frm_Branch_AllocateBinLocations
    Public Mode As String
    Public CentralCode As String
    Public ProductDescription As String
    Public ReceivedQty As Decimal
    Public AllocatedLocations As String = ""

    Private Sub frm_Branch_AllocateBinLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblProduct.Text = CentralCode & " - " & ProductDescription
        lblReceivedQty.Text = ReceivedQty
        grdLocations.Cols(2).ComboList = FetchColumnValue("Select Br_Code from Branch_Information union Select BranchCode from Branches_List", False)
        grdLocations.Cols(3).ComboList = FetchColumnValue("Select Location_Code from Locations_Master where Is_Deleted='N'", False)
        grdLocations.Rows.Count = 1
        For Each Allocation As String In Split(AllocatedLocations & "", "~~")
            Dim f As Object = Split(Allocation, "¬¬")
            If UBound(f) < 2 Then Continue For
            grdLocations.Rows.Add()
            grdLocations(grdLocations.Rows.Count - 1, 2) = f(0)
            grdLocations(grdLocations.Rows.Count - 1, 3) = f(1)
            grdLocations(grdLocations.Rows.Count - 1, 4) = getDecimalValue(f(2))
        Next
        If Mode = "Modify" Then
            grdLocations.AllowEditing = False
        Else
            grdLocations.Rows.Add()
        End If
        Fill_GridIndex(grdLocations)
        ShowAllocated()
    End Sub

    Private Function ShowAllocated() As Decimal
        Dim Total As Decimal
        For i As Integer = 1 To grdLocations.Rows.Count - 1
            Total = Total + getDecimalValue(grdLocations(i, 4))
        Next
        lblAllocatedQty.Text = Total
        Return Total
    End Function

    Private Sub grdLocations_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdLocations.AfterEdit
        Dim Last As Integer = grdLocations.Rows.Count - 1
        If Len(grdLocations(Last, 2)) > 0 Or Len(grdLocations(Last, 3)) > 0 Then
            grdLocations.Rows.Add()
            Fill_GridIndex(grdLocations)
        End If
        ShowAllocated()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Mode = "Modify" Then
            Me.Close()
            Exit Sub
        End If
        If ShowAllocated() <> ReceivedQty Then
            MsgBox("The quantities allocated must add up to the received quantity " & ReceivedQty, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        AllocatedLocations = ""
        For i As Integer = 1 To grdLocations.Rows.Count - 1
            If getDecimalValue(grdLocations(i, 4)) > 0 Then
                If Len(grdLocations(i, 2)) = 0 Or Len(grdLocations(i, 3)) = 0 Then
                    MsgBox("Please select the branch and the location of line " & i, MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                AllocatedLocations = AllocatedLocations & IIf(AllocatedLocations = "", "", "~~") & grdLocations(i, 2) & "¬¬" & grdLocations(i, 3) & "¬¬" & getDecimalValue(grdLocations(i, 4))
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If Mode <> "Modify" Then AllocatedLocations = ""
        Me.Close()
    End Sub
End Class
