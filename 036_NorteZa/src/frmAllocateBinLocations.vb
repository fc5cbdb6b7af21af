''' <summary>
''' Splits a received quantity of one product over the stock locations. The caller reads AllocatedLocations:
''' location¬¬qty for each location given a quantity, joined by ~~ (empty when cancelled). Mode Modify shows
''' a split already made.
''' Lines: 0 location code, 1 SrNo, 2 location, 3 description, 4 qty.
''' </summary>
Public Class frmAllocateBinLocations
    Public Mode As String
    Public CentralCode As String
    Public ProductDescription As String
    Public ReceivedQty As Decimal
    Public AllocatedLocations As String = ""

    Private Sub frmAllocateBinLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        lblProduct.Text = CentralCode & " - " & ProductDescription
        lblReceivedQty.Text = ReceivedQty
        grdLocations.Rows.Count = 2
        FillGrid("Select Location_Code,'',Location_Code,Description,0 from Locations_Master where Is_Deleted='N' Order By Location_Code", grdLocations, True, False)
        For Each Allocation As String In Split(AllocatedLocations & "", "~~")
            Dim f As Object = Split(Allocation, "¬¬")
            If UBound(f) < 1 Then Continue For
            For i As Integer = 1 To grdLocations.Rows.Count - 1
                If StrComp(grdLocations(i, 0) & "", f(0), CompareMethod.Text) = 0 Then grdLocations(i, 4) = getDecimalValue(f(1))
            Next
        Next
        If Mode = "Modify" Then grdLocations.AllowEditing = False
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
        If getDecimalValue(grdLocations(e.Row, 4)) < 0 Then grdLocations(e.Row, 4) = 0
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
                AllocatedLocations = AllocatedLocations & IIf(AllocatedLocations = "", "", "~~") & grdLocations(i, 0) & "¬¬" & getDecimalValue(grdLocations(i, 4))
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If Mode <> "Modify" Then AllocatedLocations = ""
        Me.Close()
    End Sub
End Class
