''' <summary>
''' Which customers take which magazines (CustomerMagazinesLink_Master): the magazine is a product, delivered under a
''' magazine type in a delivery group (round) and shift; the delivery screens and the round sorting read these links.
''' </summary>
Public Class frmCustomer_MagazineList

    Private Sub frmCustomer_MagazineList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbMagazine, "Select Central_Product_Code + ' - ' + Product_Description from Product_Master order by Product_Description")
        FillCombo1(cmbMagazineType, "Select Reason from General_ReasonList where TableLinkedTo='Magazine Types' order by Reason")
        FillCombo1(cmbDeliveryGroup, "Select Distinct(DeliveryGroup) from CustomerMagazinesLink_Master order by DeliveryGroup")
        cmbShift.Items.AddRange(New Object() {"Morning", "Evening"})
        cmbShift.SelectedIndex = 0
        txtQty.Text = "1"
        FillLinks()
    End Sub

    Private Sub FillLinks()
        ShowTable(grdCustomerMagazines, LoadDataTable("Select LinkID,CustomerAccNo,CompanyName,CentralProductCode,Product_Description,MagazineType,Qty,DeliveryGroup,Shift from ViewCustomerMagazine_DeliveryList order by CustomerAccNo"), _
                  "Customer Acc No", "Customer", "Code", "Magazine", "Type", "Qty", "Delivery Group", "Shift")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If ParamTable("Select CUSTOMER_ACNO from Customers where CUSTOMER_ACNO=@p0", Trim(txtCustomerAccNo.Text)).Rows.Count = 0 Then
            MsgBox("Customer doesn't exist", MsgBoxStyle.Information, AppTitle)
            txtCustomerAccNo.Focus()
            Exit Sub
        End If
        If InStr(cmbMagazine.Text, " - ") = 0 Then
            MsgBox("Please select the Magazine", MsgBoxStyle.Information, AppTitle)
            cmbMagazine.Focus()
            Exit Sub
        End If
        If Trim(cmbDeliveryGroup.Text) = "" Then
            MsgBox("Please enter the Delivery Group", MsgBoxStyle.Information, AppTitle)
            cmbDeliveryGroup.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtQty.Text) Then txtQty.Text = "1"
        ParamExecute("Insert into CustomerMagazinesLink_Master(LinkID,CustomerAccNo,CentralProductCode,MagazineType,Qty,DeliveryGroup,Shift,DeliveryOrder,Active,StartDate,CreatedBy) " & _
                     "values ((Select isNull(max(LinkID),0)+1 from CustomerMagazinesLink_Master),@p0,@p1,@p2,@p3,@p4,@p5,0,1,getdate(),@p6)", _
                     Trim(txtCustomerAccNo.Text), Trim(Split(cmbMagazine.Text, " - ")(0)), Trim(cmbMagazineType.Text), CDec(txtQty.Text), Trim(cmbDeliveryGroup.Text), cmbShift.Text, getStringValue(gUserID))
        FillLinks()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If SelectedRowID(grdCustomerMagazines) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ParamExecute("Delete from CustomerMagazinesLink_Master where LinkID=@p0", SelectedRowID(grdCustomerMagazines))
            FillLinks()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
