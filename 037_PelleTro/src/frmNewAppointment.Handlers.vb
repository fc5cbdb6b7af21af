Imports C1.Win.C1FlexGrid

''' <summary>
''' The appointment screen's handlers (036 held only its designer parts; the save and validation parts follow the
''' till's frmNewAppointment). grdMainService holds a line a service booked; its column 8 packs that service's sub
''' services (grdSubService's columns 0-13 joined by "~~~", rows by "¬¬¬"): the sub grid shows the packed rows of
''' the main row last selected and packs them back whenever it is left.
''' </summary>
Partial Public Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    Private gReceiptText As String = ""
    ' The main row the sub grid currently shows.
    Private SubServiceMainRow As Integer = 0
    ' The main row the discount reason list was opened for.
    Private DiscountReasonRow As Integer = 0

    Private Sub frmNewAppointment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetFormColors(Me)
        If Mode = "" Then Mode = IIf(SelectedAppointmentID > 0, "Modify", "Add")
        Dim dt As DataTable = LoadDataTable("Select ReceiptText from Branch_Information")
        If dt.Rows.Count > 0 Then gReceiptText = getStringValue(dt.Rows(0)(0))
        FillCombo1(cmbDiscountReason, "Select Reason from General_ReasonList where TableLinkedTo='Discount Reason List' order by Reason")
        StrRoomCombo = ""
        For Each r As DataRow In LoadDataTable("Select distinct Room_Name from Service_Rooms order by Room_Name").Rows
            StrRoomCombo &= "|" & getStringValue(r(0))
        Next
        lblOverallDiscountPercentage1.Visible = False
        grdMainService.Rows.Count = 2
        grdSubService.Rows.Count = 1
        If Mode = "Modify" Then LoadAppointment()
        UpdateGridValues()
        UpdateTotals()
        txtServiceBarCode.Focus()
    End Sub

    Private Sub LoadAppointment()
        Dim dt As DataTable = ParamTable("Select CustomerAccNo,Notes,CancellationReason,PaidAmount,ProductsTotal,Appointments_TotalOveralllDiscount,DiscountReason from Appointments_Master where AppointmentID=@p0", SelectedAppointmentID)
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            GetCustomerDetails(getStringValue(.Item("CustomerAccNo")))
            txtNotes.Text = getStringValue(.Item("Notes"))
            txtCancellationReason.Text = getStringValue(.Item("CancellationReason"))
            lblTotalPaid.Text = Format(getDecimalValue(.Item("PaidAmount")), "0.00")
            lbl_ProductsTotal.Text = Format(getDecimalValue(.Item("ProductsTotal")), "0.00")
            lblOverallDiscountPercentage.Text = Format(getDecimalValue(.Item("Appointments_TotalOveralllDiscount")), "0.00")
            cmbDiscountReason.Text = getStringValue(.Item("DiscountReason"))
        End With
        Dim Lines As DataTable = ParamTable("Select Appointment_DtlID,ServiceBarCode,Main_Service_Code,Main_Service_Name,TotalCourseValue,VATPercentage,LineDiscountPercentage,LineDiscountReason,TotalLinePrice " & _
                                            "from Appointments_Detail where Appointment_MasterID=@p0 order by Appointment_DtlID", SelectedAppointmentID)
        grdMainService.Rows.Count = Lines.Rows.Count + 2
        For i As Integer = 0 To Lines.Rows.Count - 1
            Dim r As DataRow = Lines.Rows(i)
            grdMainService(i + 1, 0) = r("Appointment_DtlID")
            grdMainService(i + 1, 2) = getStringValue(r("ServiceBarCode"))
            grdMainService(i + 1, 3) = getStringValue(r("Main_Service_Code"))
            grdMainService(i + 1, 4) = getStringValue(r("Main_Service_Name"))
            grdMainService(i + 1, 5) = getDecimalValue(r("TotalCourseValue"))
            grdMainService(i + 1, 6) = 1
            grdMainService(i + 1, 7) = getDecimalValue(r("VATPercentage"))
            grdMainService(i + 1, 9) = getDecimalValue(r("LineDiscountPercentage"))
            grdMainService(i + 1, 10) = getStringValue(r("LineDiscountReason"))
            grdMainService(i + 1, 11) = getDecimalValue(r("TotalLinePrice"))
            Dim Packed As String = ""
            For Each s As DataRow In ParamTable("Select Sub_Service_Code,Sub_Service_Code_Name,ServiceStatus,AppointmentStartDateTime,TobeServedBy,ServiceRoom,ActullayServedBy,CommissionPercentage," & _
                                                "Main_Service_Code,AppointmentSlotTime,IndividualServiceValue,Appointment_SubDtlID from Appointments_Sub_Detail where Appointment_DtlID=@p0 order by Appointment_SubDtlID", r("Appointment_DtlID")).Rows
                Dim Fields() As String = {getStringValue(s(0)), "", getStringValue(r("Main_Service_Name")), getStringValue(s(1)), getStringValue(s(2)), _
                                          FormatDateAlongTime(CDate(s(3))), EmployeeDisplay(getStringValue(s(4))), getStringValue(s(5)), _
                                          If(getStringValue(s(6)) = "", "", EmployeeDisplay(getStringValue(s(6)))), CStr(getDecimalValue(s(7))), _
                                          getStringValue(s(8)), getStringValue(s(9)), CStr(getDecimalValue(s(10))), CStr(getDecimalValue(s(11)))}
                Packed &= IIf(Packed = "", "", "¬¬¬") & String.Join("~~~", Fields)
            Next
            grdMainService(i + 1, 8) = Packed
        Next
        PreviouslyTotalPaid = 0
        If Lines.Rows.Count > 0 Then UpdateWithAppointmentDetails(1)
    End Sub

    ''' <summary>
    ''' An employee as the staff columns show one: "Name - Code" (the save keeps the part after the dash).
    ''' </summary>
    Private Function EmployeeDisplay(ByVal UserCode As String) As String
        Dim dt As DataTable = ParamTable("Select isNull(Usr_FName,'') + ' ' + isNull(Usr_LName,'') from User_Logins where Usr_Code=@p0", UserCode)
        Return If(dt.Rows.Count > 0, Trim(getStringValue(dt.Rows(0)(0))), UserCode) & " - " & UserCode
    End Function

    Private Sub GetCustomerDetails(ByVal CustomerAccNo As String)
        txtCustomerRef.Tag = ""
        lblCustomerDetails.Text = ""
        CustomerFlatDiscount = 0
        If CustomerAccNo = "" Then Exit Sub
        Dim dt As DataTable = LoadDataTable(gCustomer_DetailsQuery & " where Customer_AcNo='" & FixQuotes(CustomerAccNo) & "'")
        If dt.Rows.Count = 0 Then
            MsgBox("Customer doesn't exist", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        With dt.Rows(0)
            txtCustomerRef.Tag = CustomerAccNo
            SelectedCustomerName = Trim(getStringValue(.Item("Customer_FirstName")) & " " & getStringValue(.Item("Customer_LastName")))
            If SelectedCustomerName = "" Then SelectedCustomerName = getStringValue(.Item("CompanyName"))
            txtCustomerRef.Text = SelectedCustomerName
            lblCustomerDetails.Text = getStringValue(.Item("Customer_Address")) & " " & getStringValue(.Item("Customer_Town")) & " " & getStringValue(.Item("Customer_PostCode"))
            lblCreditLimit.Text = Format(getDecimalValue(.Item("Credit_Limit")), "0.00")
            lblCreditAvailable.Text = Format(getDecimalValue(.Item("Credit_Limit")) - (getDecimalValue(.Item("SalesDueAmount")) + getDecimalValue(.Item("ServicesDueAmount")) - getDecimalValue(.Item("RefundAmt"))), "0.00")
            ' With no limit on the account, nothing is owed as long as the balances are settled.
            If getDecimalValue(.Item("Credit_Limit")) = 0 Then lblCreditAvailable.Text = Format(-(getDecimalValue(.Item("SalesDueAmount")) + getDecimalValue(.Item("ServicesDueAmount")) - getDecimalValue(.Item("RefundAmt"))), "0.00")
            CustomerFlatDiscount = getDecimalValue(.Item("FlatDiscountPercentage"))
        End With
    End Sub

    Private Sub txtCustomerRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustomerRef.KeyPress
        ' Enter looks the typed account number up.
        If Asc(e.KeyChar) = 13 And Trim(txtCustomerRef.Text) <> "" Then GetCustomerDetails(Trim(txtCustomerRef.Text))
    End Sub

    Private Sub cmdSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectCustomer.Click
        Dim frmSearch As New frmSalesCustomerSearch
        frmSearch.ShowDialog()
        If Len(frmSearch.SearchStr) > 0 Then GetCustomerDetails(frmSearch.SearchStr)
    End Sub

#Region "Services"
    Private Sub txtServiceBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtServiceBarCode.KeyPress
        If Asc(e.KeyChar) = 13 And Trim(txtServiceBarCode.Text) <> "" Then AddService(Trim(txtServiceBarCode.Text))
    End Sub

    Private Sub txtServiceBarCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtServiceBarCode.KeyUp
        ' F2 searches the services, as the Search button does.
        If e.KeyCode = Keys.F2 Then cmdSearchService_Click(Me, e)
    End Sub

    Private Sub cmdSearchService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchService.Click
        Dim frm As New frmServiceSearch
        frm.SelectSingleValue = True
        frm.ShowDialog()
        If Len(frm.SearchStr) = 0 Then Exit Sub
        Dim dt As DataTable = ParamTable("Select Service_BarCode from Services_Master where Service_Code=@p0", Trim(Replace(Split(frm.SearchStr, ",")(0), "'", "")))
        If dt.Rows.Count > 0 Then AddService(getStringValue(dt.Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' The grid keeps one empty row at its end: a service goes into it (AddServiceLine) and gets its sub services.
    ''' </summary>
    Private Sub AddService(ByVal ServiceBarCode As String)
        If getStringValue(txtCustomerRef.Tag) = "" Then
            MsgBox("Please select the Customer", MsgBoxStyle.Information, AppTitle)
            txtCustomerRef.Focus()
            Exit Sub
        End If
        Dim Row As Integer = grdMainService.Rows.Count - 1
        If Len(grdMainService.Item(Row, 3)) > 0 Then
            grdMainService.Rows.Add()
            Row = grdMainService.Rows.Count - 1
        End If
        If AddServiceLine(Row, ServiceBarCode) And Len(grdMainService.Item(Row, 3)) > 0 Then
            grdMainService.Row = Row
            UpdateWithAppointmentDetails(Row)
        End If
        txtServiceBarCode.Text = ""
        txtServiceBarCode.Focus()
    End Sub

    Private Sub UpdateGridValues()
        Dim n As Integer = 0
        For i As Integer = 1 To grdMainService.Rows.Count - 1
            If Len(grdMainService.Item(i, 3)) > 0 Then
                n += 1
                grdMainService(i, 1) = n
            End If
        Next
        If grdMainService.Rows.Count < 2 OrElse Len(grdMainService.Item(grdMainService.Rows.Count - 1, 3)) > 0 Then grdMainService.Rows.Add()
    End Sub

    ''' <summary>
    ''' Services total = the lines after their own discounts less the overall discount; total = services + products +
    ''' gratuity; balance = total less what has been paid.
    ''' </summary>
    Private Sub UpdateTotals()
        Dim Actual, AfterLine As Decimal
        For i As Integer = 1 To grdMainService.Rows.Count - 1
            If Len(grdMainService.Item(i, 3)) > 0 Then
                Actual += getDecimalValue(grdMainService(i, 5))
                AfterLine += getDecimalValue(grdMainService(i, 11))
            End If
        Next
        Dim ServicesFinal As Decimal = Math.Round(AfterLine - (AfterLine * getDecimalValue(lblOverallDiscountPercentage.Text) / 100), 2)
        lbl_ActualTotal.Text = Format(Actual, "0.00")
        lblPreDefinedDiscountValue.Text = Format(Actual - AfterLine, "0.00")
        lbl_ServiceCharge.Text = Format(AfterLine, "0.00")
        lbl_Services_Total_Final.Text = Format(ServicesFinal, "0.00")
        lblTotalAmount.Text = Format(ServicesFinal + getDecimalValue(lbl_ProductsTotal.Text) + getDecimalValue(lblGratuity.Text), "0.00")
        lblBalance.Text = Format(getDecimalValue(lblTotalAmount.Text) - getDecimalValue(lblTotalPaid.Text) - PreviouslyTotalPaid, "0.00")
    End Sub

    Private Sub cmdDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteLine.Click
        Dim Row As Integer = grdMainService.Row
        If Row < 1 OrElse Len(grdMainService.Item(Row, 3)) = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then Exit Sub
        ' A saved line leaves the database too.
        If getDecimalValue(grdMainService(Row, 0)) > 0 Then
            ParamExecute("Delete from Appointments_Sub_Detail where Appointment_DtlID=@p0", getDecimalValue(grdMainService(Row, 0)))
            ParamExecute("Delete from Appointments_Detail where Appointment_DtlID=@p0", getDecimalValue(grdMainService(Row, 0)))
        End If
        grdMainService.Rows.Remove(Row)
        SubServiceMainRow = 0
        grdSubService.Rows.Count = 1
        UpdateGridValues()
        UpdateTotals()
    End Sub
#End Region

#Region "Main grid"
    Private Sub grdMainService_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdMainService.BeforeEdit
        ' Only a service line's discount and its reason are edited (the reason from the discount reasons).
        If Len(grdMainService.Item(e.Row, 3)) = 0 Or (e.Col <> 9 And e.Col <> 10) Then
            e.Cancel = True
            Exit Sub
        End If
        If e.Col = 10 Then grdMainService.Cols(10).ComboList = String.Join("|", cmbDiscountReason.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray())
    End Sub

    Private Sub grdMainService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainService.Click
        If grdMainService.Row < 1 OrElse Len(grdMainService.Item(grdMainService.Row, 3)) = 0 Then Exit Sub
        If grdMainService.Col = 9 Then
            Dim frmNumPadObj As New frmNumPad
            frmNumPadObj.CallingForm = "Discount (%)"
            frmNumPadObj.DisplayDiscountType = False
            frmNumPadObj.ShowDialog()
            If frmNumPadObj.ClickedClose Then Exit Sub
            If frmNumPadObj.EnteredDiscount < 0 Or frmNumPadObj.EnteredDiscount > 100 Then
                MsgBox("Discount must be between 0 and 100", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            grdMainService(grdMainService.Row, 9) = frmNumPadObj.EnteredDiscount
            If frmNumPadObj.EnteredDiscount > 0 And Len(grdMainService(grdMainService.Row, 10)) = 0 Then grdMainService(grdMainService.Row, 10) = cmbDiscountReason.Text
            UpdateGridRow(grdMainService.Row)
            UpdateTotals()
        End If
        If grdMainService.Col = 10 Then
            ' The reason is picked from the discount reasons, in the form's list for them.
            DiscountReasonRow = grdMainService.Row
            cmbDiscountReason.Visible = True
            cmbDiscountReason.BringToFront()
            cmbDiscountReason.Focus()
        End If
        If grdMainService.Row <> SubServiceMainRow Then UpdateWithAppointmentDetails(grdMainService.Row)
    End Sub

    Private Sub cmbDiscountReason_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiscountReason.SelectionChangeCommitted
        cmbDiscountReason.Visible = False
        If DiscountReasonRow >= 1 And DiscountReasonRow <= grdMainService.Rows.Count - 1 Then grdMainService(DiscountReasonRow, 10) = getStringValue(cmbDiscountReason.SelectedItem)
    End Sub

    Private Sub cmbDiscountReason_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiscountReason.LostFocus
        cmbDiscountReason.Visible = False
    End Sub

    Private Sub grdMainService_LeaveCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainService.LeaveCell
        If grdMainService.Row >= 1 AndAlso Len(grdMainService.Item(grdMainService.Row, 3)) > 0 Then
            UpdateGridRow(grdMainService.Row)
            UpdateTotals()
        End If
    End Sub

    Private Sub grdMainService_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMainService.RowColChange
        If grdMainService.Row >= 1 AndAlso grdMainService.Row <> SubServiceMainRow AndAlso Len(grdMainService.Item(grdMainService.Row, 3)) > 0 Then
            UpdateWithAppointmentDetails(grdMainService.Row)
        End If
    End Sub

    ''' <summary>
    ''' Shows the sub services of a main row: its packed ones, or, for a line just added, the service's own parts
    ''' (Services_MixedServices; a single service is its own part), one after the other from the next quarter hour,
    ''' to be served by the user, in the service's first room, each worth an even share of the line.
    ''' </summary>
    Private Sub UpdateWithAppointmentDetails(ByVal SelectedRow As Integer)
        If SubServiceMainRow > 0 And SubServiceMainRow <> SelectedRow Then AddRowSummary()
        SubServiceMainRow = SelectedRow
        grdSubService.Rows.Count = 1
        If SelectedRow < 1 OrElse Len(grdMainService.Item(SelectedRow, 3)) = 0 Then Exit Sub

        If Len(grdMainService.Item(SelectedRow, 8)) = 0 Then
            Dim MainCode As String = getStringValue(grdMainService(SelectedRow, 3))
            Dim Parts As DataTable = ParamTable("Select m.IndividualService_Code,s.ServiceName,isNull(s.ServiceTime,60),isNull(s.CommissionPercentage,0) from Services_MixedServices m " & _
                                                "join Services_Master s on s.Service_Code=m.IndividualService_Code where m.Service_Code=@p0", MainCode)
            If Parts.Rows.Count = 0 Then Parts = ParamTable("Select Service_Code,ServiceName,isNull(ServiceTime,60),isNull(CommissionPercentage,0) from Services_Master where Service_Code=@p0", MainCode)
            Dim Room As DataTable = ParamTable("Select r.Room_Name from Service_Rooms_Linking l join Service_Rooms r on r.RoomID=l.RoomID where l.Service_Code=@p0 and l.Linked=1", MainCode)
            Dim StartAt As Date = Today.AddMinutes(Math.Ceiling(Now.TimeOfDay.TotalMinutes / 15) * 15)
            Dim Packed As String = ""
            For Each p As DataRow In Parts.Rows
                Dim Minutes As Integer = CInt(getDecimalValue(p(2)))
                If Minutes <= 0 Then Minutes = 60
                Dim Fields() As String = {getStringValue(p(0)), "", getStringValue(grdMainService(SelectedRow, 4)), getStringValue(p(1)), "Booked", FormatDateAlongTime(StartAt), _
                                          EmployeeDisplay(getStringValue(gUserID)), If(Room.Rows.Count > 0, getStringValue(Room.Rows(0)(0)), ""), "", CStr(getDecimalValue(p(3))), MainCode, _
                                          (Minutes \ 60) & ":" & Format(Minutes Mod 60, "00"), CStr(Math.Round(getDecimalValue(grdMainService(SelectedRow, 11)) / Parts.Rows.Count, 2)), "0"}
                Packed &= IIf(Packed = "", "", "¬¬¬") & String.Join("~~~", Fields)
                StartAt = StartAt.AddMinutes(Minutes)
            Next
            grdMainService(SelectedRow, 8) = Packed
        End If

        For Each Line As String In Split(grdMainService(SelectedRow, 8), "¬¬¬")
            If Len(Line) > 0 Then
                Dim Fields() As String = Split(Line, "~~~")
                grdSubService.Rows.Add()
                For c As Integer = 0 To Math.Min(UBound(Fields), grdSubService.Cols.Count - 1)
                    grdSubService(grdSubService.Rows.Count - 1, c) = Fields(c)
                Next
                grdSubService(grdSubService.Rows.Count - 1, 1) = grdSubService.Rows.Count - 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Packs the sub grid's rows back into column 8 of the main row it shows.
    ''' </summary>
    Private Sub AddRowSummary()
        If SubServiceMainRow < 1 Or SubServiceMainRow > grdMainService.Rows.Count - 1 Then Exit Sub
        Dim Packed As String = ""
        For i As Integer = 1 To grdSubService.Rows.Count - 1
            If Len(grdSubService.Item(i, 2)) > 0 Then
                Dim Fields(13) As String
                For c As Integer = 0 To 13
                    Fields(c) = getStringValue(grdSubService(i, c), False)
                Next
                Packed &= IIf(Packed = "", "", "¬¬¬") & String.Join("~~~", Fields)
            End If
        Next
        grdMainService(SubServiceMainRow, 8) = Packed
    End Sub
#End Region

#Region "Sub services grid"
    Private Sub grdSubService_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSubService.BeforeEdit
        ' Status and room are chosen from lists; the rest is set by double click or by the service.
        Select Case e.Col
            Case 4
                grdSubService.Cols(4).ComboList = "Booked|Arrived|Completed|No Show|Cancelled"
            Case 7
                grdSubService.Cols(7).ComboList = Mid(StrRoomCombo, 2)
            Case Else
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Double click on the date sets the start (date and time); on a staff column picks the employee by code.
    ''' </summary>
    Private Sub grdSubService_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSubService.DoubleClick
        Dim Row As Integer = grdSubService.Row
        If Row < 1 OrElse Len(grdSubService.Item(Row, 2)) = 0 Then Exit Sub
        Select Case grdSubService.Col
            Case 5
                Dim Entered As String = InputBox("Appointment Date Time", AppTitle, getStringValue(grdSubService(Row, 5)))
                If Entered = "" Then Exit Sub
                If Not IsDate(Entered) Then
                    MsgBox("Please enter a valid Date and Time", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                grdSubService(Row, 5) = FormatDateAlongTime(CDate(Entered))
            Case 6, 8
                Dim frm As New frmAlphaNumericPad
                frm.CallingForm = IIf(grdSubService.Col = 6, "To be Served By (Employee Code)", "Served By (Employee Code)")
                frm.ShowDialog()
                If Trim(frm.gEnteredText) = "" Then Exit Sub
                If ParamTable("Select Usr_Code from User_Logins where Usr_Code=@p0", Trim(frm.gEnteredText)).Rows.Count = 0 Then
                    MsgBox("Employee doesn't exist", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                grdSubService(Row, grdSubService.Col) = EmployeeDisplay(Trim(frm.gEnteredText))
            Case Else
                Exit Sub
        End Select
        AddRowSummary()
    End Sub

    ''' <summary>
    ''' On the till's touch screen a tap on the date or a staff column sets it, as a double click does.
    ''' </summary>
    Private Sub grdSubService_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSubService.Click
        grdSubService_DoubleClick(sender, e)
    End Sub

    Private Sub grdSubService_LeaveCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSubService.LeaveCell
        AddRowSummary()
    End Sub

    Private Sub grdSubService_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSubService.LostFocus
        AddRowSummary()
    End Sub
#End Region

#Region "Overall discount"
    Private Sub lblOverallDiscountPercentage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOverallDiscountPercentage.Click
        ' The label turns into a box for the new percentage. On the till only once a discount is activated.
        If Not gSalesModule_Discount Then Exit Sub
        lblOverallDiscountPercentage1.Text = lblOverallDiscountPercentage.Text
        lblOverallDiscountPercentage1.Visible = True
        lblOverallDiscountPercentage1.BringToFront()
        lblOverallDiscountPercentage1.Focus()
    End Sub

    Private Sub lblOverallDiscountPercentage1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lblOverallDiscountPercentage1.KeyPress
        onlyNumbers(lblOverallDiscountPercentage1, e, True, False)
        If Asc(e.KeyChar) = 13 Then ApplyOverallDiscount()
    End Sub

    Private Sub lblOverallDiscountPercentage1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOverallDiscountPercentage1.LostFocus
        If lblOverallDiscountPercentage1.Visible Then ApplyOverallDiscount()
    End Sub

    Private Sub ApplyOverallDiscount()
        lblOverallDiscountPercentage1.Visible = False
        If Not IsNumeric(lblOverallDiscountPercentage1.Text) Then Exit Sub
        If CDec(lblOverallDiscountPercentage1.Text) < 0 Or CDec(lblOverallDiscountPercentage1.Text) > 100 Then
            MsgBox("Discount must be between 0 and 100", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        lblOverallDiscountPercentage.Text = Format(CDec(lblOverallDiscountPercentage1.Text), "0.00")
        UpdateTotals()
    End Sub
#End Region

#Region "Save, deposit, cancel"
    ''' <summary>
    ''' The appointment's status from its sub services: Cancelled or Completed when all are, else Booked.
    ''' </summary>
    Private Function GetServiceStatus() As String
        If CancelledClicked Then Return "Cancelled"
        Dim All As New List(Of String)
        For i As Integer = 1 To grdMainService.Rows.Count - 1
            For Each Line As String In Split(getStringValue(grdMainService(i, 8)), "¬¬¬")
                If Len(Line) > 0 Then All.Add(Split(Line, "~~~")(4))
            Next
        Next
        If All.Count > 0 AndAlso All.TrueForAll(Function(s) s = "Cancelled") Then Return "Cancelled"
        If All.Count > 0 AndAlso All.TrueForAll(Function(s) s = "Completed") Then Return "Completed"
        Return "Booked"
    End Function

    ''' <summary>
    ''' A change to a saved appointment is logged: one Log_Master row for the appointment, a Log_Detail row a change.
    ''' </summary>
    Private Sub UpdateLogDetail(ByRef LogID As Decimal, ByVal ColumnChanged As String, ByVal ChangedFrom As Object, ByVal ChangedTo As Object)
        If LogID = 0 Then
            LogID = GetMaxID("Log_Master")
            ParamExecute("Insert into Log_Master(LogMaster_Id,TableChanged,PrimaryKeyCoulumnName,PrimaryKeyValue,ModifiedBy,ModifiedDateTime) values (@p0,'Appointments_Master','AppointmentID',@p1,@p2,getdate())", _
                         LogID, CStr(SelectedAppointmentID), getStringValue(gUserID))
        End If
        ParamExecute("Insert into Log_Detail(Log_MasterID,ColumnName,PreviousValue,NewValue) values (@p0,@p1,@p2,@p3)", LogID, ColumnChanged, getStringValue(ChangedFrom), getStringValue(ChangedTo))
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        AddRowSummary()
        If ValidateForm() Then AddOrUpdateRecord()
    End Sub

    ''' <summary>
    ''' A deposit: the appointment is saved, then paid towards through the payment screen; the payment is recorded
    ''' against the appointment (Appointment Deposit) and added to what it has been paid.
    ''' </summary>
    Private Sub cmdDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeposit.Click
        AddRowSummary()
        If Not ValidateForm() Then Exit Sub
        AddOrUpdateRecord(True)
        If SelectedAppointmentID = 0 Then Exit Sub
        Mode = "Modify"
        ' The till's payment screen takes a whole amount: the deposit is keyed first.
        Dim pad As New frmNumPad
        pad.CallingForm = "Deposit Amount"
        pad.DisplayDiscountType = False
        pad.ShowDialog()
        If pad.ClickedClose Or pad.EnteredDiscount <= 0 Then Exit Sub
        Dim f As New frmPaymentForm_1
        f.gPaymentCalledFrom = "Customer Payments"
        f.gTotalBillAmt = pad.EnteredDiscount
        f.gCustomerAccNo = getStringValue(txtCustomerRef.Tag)
        f.ShowDialog()
        If Not f.gDone Then Exit Sub
        ' The till's screen gives what was paid less the change.
        Dim Paid As Decimal = f.gTotalPaidAmt
        For Each Line As String In Split(f.gPaymentDetails, "~~~```")
            If Len(Line) > 0 Then
                Dim Cells() As String = Split(Line, "¬¬¬```")
                ParamExecute("Insert into Payment_Details(AppointmentID,Sales_OrderID,PaymentType,Payment_Amount,PaymentDetails,Payment_Date,TillNo,Payment_UserId,PaymentFor,Customer_AccNo,Br_Code,Change) " & _
                             "values (@p0,0,@p1,@p2,@p3,getdate(),@p4,@p5,'Appointment Deposit',@p6,@p7,@p8)", SelectedAppointmentID, Cells(0), _
                             getDecimalValue(If(UBound(Cells) >= 2, Cells(2), "0")), If(UBound(Cells) >= 1, Cells(1), ""), Appinfo(4), getStringValue(gUserID), _
                             getStringValue(txtCustomerRef.Tag), getStringValue(gBranchCode), IIf(Cells(0) = "Cash", f.gChange, 0))
            End If
        Next
        ParamExecute("Update Appointments_Master set PaidAmount=isNull(PaidAmount,0)+@p0,Deposit=isNull(Deposit,0)+@p0 where AppointmentID=@p1", Paid, SelectedAppointmentID)
        lblTotalPaid.Text = Format(getDecimalValue(lblTotalPaid.Text) + Paid, "0.00")
        UpdateTotals()
        MsgBox("Deposit of " & Format(Paid, "0.00") & " taken", MsgBoxStyle.Information, AppTitle)
    End Sub

    Private Sub cmdCancelWholeAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelWholeAppointment.Click
        If SelectedAppointmentID = 0 Then
            MsgBox("Only a saved Appointment can be Cancelled", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Trim(txtCancellationReason.Text) = "" Then
            MsgBox("Please enter the Cancellation Reason", MsgBoxStyle.Information, AppTitle)
            txtCancellationReason.Focus()
            Exit Sub
        End If
        If MsgBox("Are you sure you want to Cancel the whole Appointment?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.No Then Exit Sub
        AddRowSummary()
        ' Every sub service is cancelled with it.
        For i As Integer = 1 To grdMainService.Rows.Count - 1
            Dim Lines() As String = Split(getStringValue(grdMainService(i, 8)), "¬¬¬")
            For j As Integer = 0 To UBound(Lines)
                If Len(Lines(j)) > 0 Then
                    Dim Fields() As String = Split(Lines(j), "~~~")
                    Fields(4) = "Cancelled"
                    Lines(j) = String.Join("~~~", Fields)
                End If
            Next
            grdMainService(i, 8) = String.Join("¬¬¬", Lines)
        Next
        CancelledClicked = True
        AddOrUpdateRecord()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmNewAppointment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The menu keeps one appointment screen and makes a new one after this one has closed.
        If NewAppointment Is Me Then NewAppointment = Nothing
    End Sub
#End Region

End Class
