' Writes the appointment on this form to the database as a master row, a detail row for each
' filled service line of grdMainService, and a sub-detail row for each sub-service held as
' delimited text in that line's column 8. The master is saved first since a new appointment only
' gets its ID there, and SelectedAppointmentID then ties all later rows to it. Each detail row's
' ID is passed the same way to its sub-detail rows. VAT is accumulated line by line and stored on
' the master row with one update after the loop. ConfirmUpdate finishes by showing a message and
' closing the form, except when called for a deposit.
Imports C1.Win.C1FlexGrid
Partial Public Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    'stored so that when 'updating' the box this value is accounted for

    Private Sub AddOrUpdateRecord(Optional ByVal DepositClicked As Boolean = False)
        ' Every row written below carries gBranchCode in Br_Code, so the save stops at once when
        ' no branch code is defined.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If
        Dim lAppointmentID As Decimal
        Dim lAppDetailRecord As ADODB.Recordset
        ' Built once and reused for every sub-service, so each pass closes it before it is opened
        ' again.
        Dim lAppSubDetailRecord As ADODB.Recordset = New ADODB.Recordset
        Dim i As Integer
        Dim j As Integer
        Dim CurServiceInfoSplitArr
        Dim lStartTimeSplitArr
        Dim CurServiceApplySplitArr
        Dim CurServiceMinutesToAdd As Decimal
        Dim lTotalTreatmentValue As Decimal
        Dim CalcVatAmount As Decimal = 0
        Dim AmountWithoutVat As Decimal
        Dim VatAmount As Decimal
        Dim k
        Dim Lrec As ADODB.Recordset


        Try
            Lrec = New ADODB.Recordset
            ' Fetches the appointment by SelectedAppointmentID; finding none, the EOF branch adds
            ' a row, which lets one path handle both a new and an edited appointment.
            Lrec.Open("Select * from  Appointments_Master where AppointmentID='" & SelectedAppointmentID & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Lrec.EOF Then
                'adding
                Lrec.AddNew()
                lAppointmentID = GetMaxID("Appointments_Master") 'returns the next index in the database for that value
                ' Replacing SelectedAppointmentID with the new ID is what makes the detail rows,
                ' the sub-detail rows and the closing VAT update refer to this master row.
                SelectedAppointmentID = lAppointmentID
                Lrec("AppointmentID").Value = lAppointmentID
                'RECEIPT TEXT
                Lrec("ReceiptDisplay").Value = gReceiptText
                'the customer reference BUT there is an option here to store the customer ID in the 'text' property of the box
            End If

            Lrec("CustomerAccNo").Value = txtCustomerRef.Tag
            Lrec("FinalStatus").Value = GetServiceStatus() ' for appointment master
            Lrec("Notes").Value = txtNotes.Text
            Lrec("CancellationReason").Value = txtCancellationReason.Text
            ' On cancel, the canceller and time are recorded and both totals are zeroed, while the
            ' products total below is still taken from its label.
            If CancelledClicked = True Then
                Lrec("CancelledBy").Value = gUserID
                Lrec("CancelledDateTime").Value = Date.Now
                Lrec("TotalAmount").Value = 0
                Lrec("ServicesTotal").Value = 0
            Else
                'GET TOTALS
                Lrec("TotalAmount").Value = lblTotalAmount.Text
                Lrec("ServicesTotal").Value = lbl_Services_Total_Final.Text
            End If
            'update the products total
            Lrec("ProductsTotal").Value = lbl_ProductsTotal.Text


            ' PreviouslyTotalPaid is added on top of the paid amount already stored, read through
            ' getDecimalValue, instead of replacing it.
            Lrec("PaidAmount").Value = getDecimalValue(Lrec("PaidAmount").Value) + PreviouslyTotalPaid
            Lrec("Appointments_LineDiscountValue").Value = lblPreDefinedDiscountValue.Text
            ' Stores the difference between the actual and final services totals, e.g. 150.00 -
            ' 135.00 gives 15.00.
            Lrec("Appointments_OverallDiscountValue").Value = CDec(lbl_ActualTotal.Text) - CDec(lbl_Services_Total_Final.Text)

            ' When no VAT percentage is defined the method leaves before Update, so no detail or
            ' sub-detail row is written and the form is not confirmed or closed.
            If GetVATPercentageDefined() = True Then
                Lrec("Vat_Percentage").Value = StandardVATPercentage
            Else
                CloseRecordset(Lrec)
                Exit Sub
            End If

            Lrec("SalesID").Value = Lrec("SalesID").Value

            ' Only Add stamps the created pair and only Modify the modified pair; any other Mode
            ' stamps neither.
            If Mode = "Add" Then
                Lrec("CreatedBy").Value = gUserID
                Lrec("CreatedDateTime").Value = Date.Now
            End If

            If Mode = "Modify" Then
                Lrec("ModifiedBy").Value = gUserID
                Lrec("ModifiedDateTime").Value = Date.Now
            End If
            Lrec("DiscountReason").Value = cmbDiscountReason.Text
            Lrec("Appointments_TotalOveralllDiscount").Value = lblOverallDiscountPercentage.Text
            Lrec("Br_Code").Value = gBranchCode
            Lrec.Update()

            Lrec.Close()
        Catch ex As Exception
            ' Any error on the master row abandons the save, so no detail rows are written and the
            ' form stays open.
            MsgBox("Error in AddOrUpdateRecord, " & Err.Description, MsgBoxStyle.Information, AppTitle)
            CloseRecordset(Lrec)
            Exit Sub
        End Try


        'DETAIL RECORDS

        lAppDetailRecord = New ADODB.Recordset


        ' Starts at row 1, leaving row 0 out; a row is treated as a service line only when column
        ' 3, stored as the main service code, has text.
        For i = 1 To grdMainService.Rows.Count - 1
            'SERVICE LINES
            If Len(grdMainService.Item(i, 3)) > 0 Then
                AmountWithoutVat = 0.0
                VatAmount = 0.0

                Try
                    ' Column 0 carries the saved detail ID; when it matches no row, for example 0
                    ' on an unsaved line, the EOF branch adds a row with a new ID.
                    lAppDetailRecord.Open("Select * from  Appointments_Detail where Appointment_DtlID=" & CDec(grdMainService.Item(i, 0)), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Holds the detail ID for the sub-detail rows of this line; it is set before
                    ' the EOF check so existing lines keep their own ID.
                    lTotalTreatmentValue = grdMainService.Item(i, 0)
                    If lAppDetailRecord.EOF = True Then
                        lAppDetailRecord.AddNew()
                        lTotalTreatmentValue = GetMaxID("Appointments_Detail")
                        lAppDetailRecord("Appointment_DtlID").Value = lTotalTreatmentValue
                    End If
                    lAppDetailRecord("Appointment_MasterID").Value = SelectedAppointmentID
                    lAppDetailRecord("ServiceBarCode").Value = grdMainService.Item(i, 2)
                    lAppDetailRecord("Main_Service_Code").Value = grdMainService.Item(i, 3)
                    lAppDetailRecord("Main_Service_Name").Value = grdMainService.Item(i, 4)

                    ' Setting grid column 11 to 0 on cancel makes both this line's VAT, computed
                    ' below, and its stored TotalLinePrice zero.
                    If CancelledClicked = True Then
                        lAppDetailRecord("TotalCourseValue").Value = 0
                        grdMainService.Item(i, 11) = 0
                    Else
                        lAppDetailRecord("TotalCourseValue").Value = grdMainService.Item(i, 5)
                    End If
                    'STORE THE LINE DISCOUNT DETAILS OF THE INDIVIDUAL LINE ENTRIES
                    lAppDetailRecord("LineDiscountPercentage").Value = grdMainService.Item(i, 9)
                    lAppDetailRecord("LineDiscountReason").Value = grdMainService.Item(i, 10)

                    lAppDetailRecord("OverallDiscounPercentage").Value = IIf(Len(lblOverallDiscountPercentage.Text) > 0, lblOverallDiscountPercentage.Text, "0.00")

                    lAppDetailRecord("VATPercentage").Value = grdMainService.Item(i, 7)

                    'THERE IS A TOTAL IN THE LINE - STORE the VAT AMOUNT IN THE TOTALS LINE (11) - AMEND THIS ALONGSIDE THE DISCOUNTS
                    '20/10/2010
                    AmountWithoutVat = grdMainService.Item(i, 11) * 100 / (100 + grdMainService.Item(i, 7))

                    'END
                    VatAmount = grdMainService.Item(i, 11) - AmountWithoutVat
                    ' Column 11 is read as a VAT-inclusive total and column 7 as the rate: 60 at
                    ' 20 gives 60 * 100 / 120 = 50 net and 10 VAT, which joins the running sum.
                    CalcVatAmount = CalcVatAmount + VatAmount
                    lAppDetailRecord("TotalLinePrice").Value = grdMainService.Item(i, 11)
                    lAppDetailRecord("Br_Code").Value = gBranchCode
                    lAppDetailRecord.Update()
                    lAppDetailRecord.Close()
                Catch
                    ' An error on a service line stops the save; lines already written remain,
                    ' later ones are skipped, and the VAT total is left unchanged.
                    MsgBox("Error in AddOrUpdateRecord for Detail Records, " & Err.Description, MsgBoxStyle.Information, AppTitle)
                    CloseRecordset(lAppDetailRecord)
                    Exit Sub
                End Try
                'SUB DETAIL RECORDS

                CurServiceInfoSplitArr = Split(grdMainService.Item(i, 8), "¬¬¬", -1)

                ' Column 8 holds sub-services separated by ¬¬¬, each with fields separated by ~~~;
                ' field 13 is its saved sub-detail ID, field 5 its start and field 11 its slot
                ' length.
                For j = 0 To UBound(CurServiceInfoSplitArr)
                    'temp store the data

                    lStartTimeSplitArr = Split(CurServiceInfoSplitArr(j), "~~~", -1)

                    Try
                        ' If field 13 matches no row a new sub-detail row is added with a fresh
                        ' ID; non-numeric text makes CDec throw and sends control to the Catch.
                        lAppSubDetailRecord.Open("Select * from Appointments_Sub_Detail where Appointment_SubDtlID=" & CDec(lStartTimeSplitArr(13)), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If lAppSubDetailRecord.EOF = True Then
                            lAppSubDetailRecord.AddNew()
                            lAppSubDetailRecord("Appointment_SubDtlID").Value = CDec(GetMaxID("Appointments_Sub_Detail"))
                        End If

                        ' Ties this sub-service to the detail row just saved for its service line.
                        lAppSubDetailRecord("Appointment_DtlID").Value = lTotalTreatmentValue
                        lAppSubDetailRecord("Appointment_MasterID").Value = SelectedAppointmentID
                        lAppSubDetailRecord("Main_Service_Code").Value = lStartTimeSplitArr(10)
                        lAppSubDetailRecord("Sub_Service_Code").Value = lStartTimeSplitArr(0)
                        lAppSubDetailRecord("Sub_Service_Code_Name").Value = lStartTimeSplitArr(3)

                        lAppSubDetailRecord("AppointmentStartDateTime").Value = lStartTimeSplitArr(5)

                        k = Split(lStartTimeSplitArr(11), ":", -1)

                        ' Slot time is hours:minutes, so "2:15" gives 2 * 60 + 15 = 135 minutes,
                        ' which are added to the start to give the end time.
                        CurServiceMinutesToAdd = (k(0) * 60) + k(1)


                        lAppSubDetailRecord("AppointmentEndDateTime").Value = FormatDateAlongTime(DateAdd(DateInterval.Minute, CurServiceMinutesToAdd, lStartTimeSplitArr(5)))
                        lAppSubDetailRecord("AppointmentSlotTime").Value = lStartTimeSplitArr(11)

                        CurServiceApplySplitArr = Split(lStartTimeSplitArr(6), "-", -1)
                        ' Field 6 is split on a hyphen and its trimmed second part kept, e.g. "A -
                        ' B" stores "B"; with no hyphen there is no second part and the Catch is
                        ' reached.
                        lAppSubDetailRecord("TobeServedBy").Value = Trim(CurServiceApplySplitArr(1))

                        ' The actually-served value is written only when field 8 has text, so an
                        ' empty field keeps whatever the row already held.
                        If Len(lStartTimeSplitArr(8)) > 0 Then
                            CurServiceApplySplitArr = Split(lStartTimeSplitArr(8), "-", -1)
                            lAppSubDetailRecord("ActullayServedBy").Value = Trim(CurServiceApplySplitArr(1))
                        Else
                            'THE SERVED BY DATA CAN BE EMPTY
                        End If

                        lAppSubDetailRecord("CommissionPercentage").Value = lStartTimeSplitArr(9)

                        'UPDATE APPOINTMENT SERVICE HISTORY

                        If lStartTimeSplitArr(13) > 0 Then
                            ' Only saved sub-services (field 13 above 0) are compared, and the
                            ' comparison precedes the overwrite below so that UpdateLogDetail gets
                            ' both the old and the new status under lMaxLogId.
                            If lAppSubDetailRecord("ServiceStatus").Value <> lStartTimeSplitArr(4) Then
                                UpdateLogDetail(lMaxLogId, "Service Status", lAppSubDetailRecord("ServiceStatus").Value, lStartTimeSplitArr(4))
                            End If
                        End If

                        lAppSubDetailRecord("ServiceStatus").Value = lStartTimeSplitArr(4)
                        lAppSubDetailRecord("ServiceRoom").Value = lStartTimeSplitArr(7)
                        lAppSubDetailRecord("IndividualServiceValue").Value = lStartTimeSplitArr(12)
                        If Mode = "Add" Then
                            lAppSubDetailRecord("CreatedBy").Value = gUserID
                            lAppSubDetailRecord("CreatedDateTime").Value = Date.Now
                        End If

                        If Mode = "Modify" Then
                            lAppSubDetailRecord("ModifiedBy").Value = gUserID
                            lAppSubDetailRecord("ModifiedDateTime").Value = Date.Now
                        End If
                        lAppSubDetailRecord("Br_Code").Value = gBranchCode
                        lAppSubDetailRecord.Update()
                        lAppSubDetailRecord.Close()
                    Catch
                        ' An error on a sub-service stops the save here; earlier rows stay
                        ' written, and the VAT update and the confirmation are skipped.
                        MsgBox("Error in AddOrUpdateRecord for Sub Detail Records, " & Err.Description, MsgBoxStyle.Information, AppTitle)
                        CloseRecordset(lAppSubDetailRecord)
                        Exit Sub
                    End Try
                Next

            End If
        Next 'grid.rows.count - 1 loop

        'update the Appointments_Master table with the VAT Amount
        If CancelledClicked = True Then
            'REVERSE THE VAT BACK OUT OF THE TOTAL
            CalcVatAmount = 0
        End If

        ' The summed VAT exists only after every line is processed, so one statement stores it at
        ' the end; a cancelled appointment stores 0 regardless of the lines.
        Conn.Execute("update Appointments_Master SET AppointmentsVAT=" & CalcVatAmount & " Where AppointmentID=" & SelectedAppointmentID)


        ' A save for a deposit skips ConfirmUpdate, so the form stays open.
        If DepositClicked = False Then
            ConfirmUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Shows RecordAdded or RecordUpdated according to Mode and then always closes the form; any
    ''' other Mode closes it without a message.
    ''' </summary>
    Private Sub ConfirmUpdate()
        Select Case Mode
            Case "Add"
                MsgBox(RecordAdded, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Case "Modify"
                MsgBox(RecordUpdated, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Case Else
        End Select
        Me.Close()
    End Sub


End Class
