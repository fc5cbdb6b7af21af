Imports System.ComponentModel

''' <summary>
''' A request for stock from another branch (Stock_Request_Mst/Dtl, status Requested); the requests are
''' managed in frmStockRequestLists.
''' Lines: 0 -, 1 SrNo, 2 product code, 3 description, 4 current stock, 5 requested qty.
''' </summary>
Public Class frmOrderRequestEntry
    Private ProductCode As String = ""

    Private Sub frmOrderRequestEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo(cmbRequestFrom, "Select BranchCode from Branches_List Order By BranchCode")
        grdRequestLines.Rows.Count = 1
    End Sub

    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        Dim Product As DataRow = ProductByCode(txtProductCode.Text)
        If Product Is Nothing Then
            ProductCode = ""
            lblDescription.Text = ""
            MsgBox("Product Code doesn't exist", MsgBoxStyle.Information, AppTitle)
        Else
            ProductCode = Product(0) & ""
            lblDescription.Text = Product(1) & ""
            txtQty.Focus()
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        onlyNumbers(txtQty, e, False, True)
        If Asc(e.KeyChar) = 13 Then cmdAddLine_Click(sender, e)
    End Sub

    Private Sub cmdAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLine.Click
        If ProductCode = "" Or getDecimalValue(txtQty.Text) <= 0 Then
            MsgBox("Please enter the Product Code and the quantity", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        For i As Integer = 1 To grdRequestLines.Rows.Count - 1
            If StrComp(grdRequestLines(i, 2) & "", ProductCode, CompareMethod.Text) = 0 Then
                MsgBox("Product already exists in the request", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
        Next
        grdRequestLines.Rows.Add()
        Dim r As Integer = grdRequestLines.Rows.Count - 1
        grdRequestLines(r, 1) = r
        grdRequestLines(r, 2) = ProductCode
        grdRequestLines(r, 3) = lblDescription.Text
        grdRequestLines(r, 4) = getDecimalValue(ParamScalar("Select isNull(Physical_Qty,0) from Product_Master where Central_Product_Code=@p0", ProductCode))
        grdRequestLines(r, 5) = getDecimalValue(txtQty.Text)
        ProductCode = ""
        txtProductCode.Text = ""
        lblDescription.Text = ""
        txtQty.Text = ""
        txtProductCode.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If grdRequestLines.Rows.Count < 2 Then
            MsgBox("Please add products to the request", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Try
            Dim RequestID As Decimal = getDecimalValue(ParamScalar("Select isNull(max(Request_ID)+1,1) from Stock_Request_Mst"))
            Dim RequestRef As String = gBranchCode & "/REQ/" & Today.Date & "/" & RequestID
            ParamExecute("Insert into Stock_Request_Mst (Request_ID,Request_Ref,Request_Date,Request_From,Br_Code,Status,Notes,Requested_By) values (@p0,@p1,getdate(),@p2,@p3,'Requested',@p4,@p5)", RequestID, RequestRef, cmbRequestFrom.Text, gBranchCode, txtNotes.Text, gUserID)
            For i As Integer = 1 To grdRequestLines.Rows.Count - 1
                If getDecimalValue(grdRequestLines(i, 5)) > 0 Then
                    ParamExecute("Insert into Stock_Request_Dtl (Request_Ref,CentralProductCode,Requested_Qty) values (@p0,@p1,@p2)", RequestRef, grdRequestLines(i, 2), getDecimalValue(grdRequestLines(i, 5)))
                End If
            Next
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            grdRequestLines.Rows.Count = 1
            txtNotes.Text = ""
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmOrderRequestEntry_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewBranchRequestEntry = Nothing
    End Sub

    Private Sub frmOrderRequestEntry_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub
End Class
