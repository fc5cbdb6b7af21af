' Checks and fills the appointment form's service grids. ValidateForm makes three passes over
' grdMainService. First, each filled row's scheduled entries must carry a date and a room. Second,
' entries on different rows may not overlap in time while sharing field 6 or the room field.
' Third, a positive discount needs a reason. AddServiceLine looks a barcode up in
' View_Services_Pricing, loads the priced row and then recalculates totals. The sub-service grid's
' AfterEdit handler rejects a room entry that clashes with another row's slot, and otherwise
' refreshes the row summary.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmNewAppointment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each failing check shows one message and stops there, so problems are reported one at a
    ''' time. Column 3 of grdMainService marks a filled row in every pass, and row 0 is never read.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True

        ' Any of these module checks returning False ends validation before the grids are parsed.
        If Not modTeldeNia.Vldn_CheckNotNull(txtCustomerRef, "Customer Name") Then Return False
        If Not modTeldeNia.Check_Null_Grid(grdMainService, 3, "Service") Then Return False
        If Not modTeldeNia.Check_Null_Grid(grdSubService, 2, "Sub Service") Then Return False

        Dim i, j, k, l As Integer
        Dim SelectedServiceSplit1, SelectedServiceSplit2 As Object
        Dim SelectedServiceSplitSub1, SelectedServiceSplitSub2 As Object
        Dim AppointmentStartDate1, AppointmentStartDate2 As String
        Dim AppointmentEndDate1, AppointmentEndDate2 As String
        Dim MinuteCalc As Object
        Dim TimeCalc1 As Decimal

        For i = 1 To grdMainService.Rows.Count - 1
            If Len(grdMainService.Item(i, 3)) > 0 Then

                ' Column 8 holds a row's appointment entries joined by "¬¬¬", each entry being
                ' fields joined by "~~~"; empty pieces are skipped. Field 5 is the start
                ' date-time, field 7 the room and field 11 the duration as hours:minutes.
                SelectedServiceSplit1 = Split(grdMainService(i, 8), "¬¬¬")
                For j = 0 To UBound(SelectedServiceSplit1)
                    If Len(SelectedServiceSplit1(j)) > 0 Then
                        SelectedServiceSplitSub1 = Split(SelectedServiceSplit1(j), "~~~")
                        ' On a missing date or room the offending row is selected and passed to
                        ' UpdateWithAppointmentDetails before returning False.
                        If SelectedServiceSplitSub1(5) = "" Then
                            MsgBox("Please enter the Appointment Date ", MsgBoxStyle.Information, AppTitle)
                            grdMainService.Row = i
                            UpdateWithAppointmentDetails(i)
                            ValidateForm = False
                            Exit Function
                        End If
                        If SelectedServiceSplitSub1(7) = "" Or Len(SelectedServiceSplitSub1(7)) = 0 Then
                            MsgBox("Please enter the Room for Service", MsgBoxStyle.Information, AppTitle)
                            grdMainService.Row = i
                            UpdateWithAppointmentDetails(i)
                            ValidateForm = False
                            Exit Function
                        End If
                    End If
                Next
            End If
        Next


        ' Each pair of filled rows is compared once (k starts after i), and every entry of row i
        ' is checked against every entry of row k; entries within one row are not compared with
        ' each other here.
        For i = 1 To grdMainService.Rows.Count - 1
            For k = i + 1 To grdMainService.Rows.Count - 1
                If (Len(grdMainService.Item(i, 3)) > 0 And Len(grdMainService.Item(k, 3)) > 0) Then
                    SelectedServiceSplit1 = Split(grdMainService(i, 8), "¬¬¬")
                    For j = 0 To UBound(SelectedServiceSplit1)
                        If Len(SelectedServiceSplit1(j)) = 0 Then Continue For
                        SelectedServiceSplitSub1 = Split(SelectedServiceSplit1(j), "~~~")
                        SelectedServiceSplit2 = Split(grdMainService.Item(k, 8), "¬¬¬")
                        For l = 0 To UBound(SelectedServiceSplit2)
                            If Len(SelectedServiceSplit2(l)) = 0 Then Continue For
                            SelectedServiceSplitSub2 = Split(SelectedServiceSplit2(l), "~~~")
                            ' Field 11 is read as hours:minutes, so "1:30" gives 1*60 + 30 = 90
                            ' minutes, and an entry starting 10:00 ends 11:30. Start and end both
                            ' go through FormatDateAlongTime and are compared as strings, so the
                            ' ordering relies on that text sorting the same way as the times.
                            MinuteCalc = Split(SelectedServiceSplitSub1(11), ":")
                            TimeCalc1 = CDec((MinuteCalc(0) * 60) + MinuteCalc(1))
                            AppointmentStartDate1 = FormatDateAlongTime(SelectedServiceSplitSub1(5))
                            AppointmentEndDate1 = FormatDateAlongTime(DateAdd(DateInterval.Minute, TimeCalc1, SelectedServiceSplitSub1(5)))
                            MinuteCalc = Split(SelectedServiceSplitSub2(11), ":")
                            TimeCalc1 = CDec((MinuteCalc(0) * 60) + MinuteCalc(1))
                            AppointmentStartDate2 = FormatDateAlongTime(SelectedServiceSplitSub2(5))
                            AppointmentEndDate2 = FormatDateAlongTime(DateAdd(DateInterval.Minute, TimeCalc1, SelectedServiceSplitSub2(5)))

                            ' A clash is flagged when the two entries' spans overlap, and field 6
                            ' matches. For example, 10:00–11:00 against 10:30–11:30 clashes; spans
                            ' that only touch, such as 10:00–11:00 and 11:00–12:00, do not.
                            If (AppointmentStartDate1 < AppointmentEndDate2 And AppointmentStartDate2 < AppointmentEndDate1) And _
                                SelectedServiceSplitSub1(6) = SelectedServiceSplitSub2(6) Then
                                ' The message names field 2 of row i's entry and its position j +
                                ' 1 within that row's list, not the grid row number.
                                MsgBox("Appointment Slot is Already defined against " & SelectedServiceSplitSub1(2) & " in line " & CStr(j + 1), MsgBoxStyle.Information, AppTitle)
                                ValidateForm = False
                                Exit Function

                            End If
                            ' The same overlap test is repeated against field 7, the room, so
                            ' overlapping entries clash if they share either field 6 or the room.
                            If (AppointmentStartDate1 < AppointmentEndDate2 And AppointmentStartDate2 < AppointmentEndDate1) And _
                              SelectedServiceSplitSub1(7) = SelectedServiceSplitSub2(7) Then
                                MsgBox("Appointment Slot is Already defined against " & SelectedServiceSplitSub1(2) & " in line " & CStr(j + 1), MsgBoxStyle.Information, AppTitle)
                                ValidateForm = False
                                Exit Function

                            End If


                        Next l
                    Next j

                End If
            Next k

        Next i


        ' A filled row with a discount above zero in column 9 and no reason in column 10 fails,
        ' and the cursor moves to the reason cell. Lines loaded by AddServiceLine with a
        ' customer-type discount already carry 'Customer Type Disc' there, so they pass.
        For i = 1 To grdMainService.Rows.Count - 1
            If Len(grdMainService.Item(i, 3)) > 0 Then
                If Len(grdMainService.Item(i, 9)) > 0 AndAlso grdMainService.Item(i, 9) > 0 And Len(grdMainService.Item(i, 10)) = 0 Then
                    MsgBox("Please provide the discount reason", MsgBoxStyle.Information, AppTitle)
                    grdMainService.Row = i
                    grdMainService.Col = 10
                    ValidateForm = False
                    ' Exit For leaves with ValidateForm already False, so only the first such row
                    ' is reported.
                    Exit For
                End If
            End If
        Next i

    End Function

    Private Sub grdMainService_AfterEdit1(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdMainService.AfterEdit

    End Sub

    ''' <summary>
    ''' Net price in column 11 is the column 5 price less the column 9 percentage: 200 with 10 gives
    ''' 200 - 200*10/100 = 180, the same formula as the pricing query in AddServiceLine.
    ''' </summary>
    Private Sub UpdateGridRow(ByVal SelectedRow As Integer)
        grdMainService.Item(SelectedRow, 11) = grdMainService.Item(SelectedRow, 5) - ((grdMainService.Item(SelectedRow, 5) * grdMainService.Item(SelectedRow, 9)) / 100)
    End Sub

    ''' <summary>
    ''' Returns True without touching the grid when Mode is not "Add" or the barcode is empty;
    ''' returns False when the barcode is not found.
    ''' </summary>
    Private Function AddServiceLine(ByVal RowSelected As Integer, ByVal ServiceBarCode As String) As Boolean

        Dim RecSet As ADODB.Recordset

        ' This check runs before AddServiceLine is assigned, so the caller receives the Boolean
        ' default, False, when credit is negative.
        If CDec(lblCreditAvailable.Text) < 0 Then
            MsgBox("Please settle the previous Balance for the customer", MsgBoxStyle.Information, AppTitle)
            Exit Function
        End If

        AddServiceLine = True

        If Mode = "Add" Then
            If Len(ServiceBarCode) > 0 Then
                Try

                    RecSet = New ADODB.Recordset
                    'Task 409:Now while selling also minus member discount from price 19-03-2011
                    RecSet = FetchRs("Select Service_BarCode from View_Services_Pricing where Service_BarCode='" & FixQuotes(ServiceBarCode) & "'")
                    ' This query only confirms the barcode exists; the priced row is loaded by the
                    ' next query.
                    If RecSet.EOF = True Then
                        MsgBox("Service Code doesn't exist,Please Recheck", MsgBoxStyle.Information, AppTitle)
                        AddServiceLine = False
                        Exit Function
                    End If

                    ' Both branches send the same query and differ only in FillGridAddFromRow's
                    ' fourth argument, True when the target row already has a service in column 3.
                    ' The select list positions match the indexes read from grdMainService: 5
                    ' Price, 8 an empty RowSummary, 9 the flat discount, 10 the reason when that
                    ' discount is above zero, 11 the discounted price.
                    If Len(grdMainService.Item(RowSelected, 3)) > 0 Then

                        ' CustomerFlatDiscount is written into the SQL text directly; with 10 and
                        ' a Price of 200 the last column is 200 - (10*200/100) = 180.
                        FillGridAddFromRow("Select 0 as id,'' as srno,Service_BarCode,Service_Code,ServiceName,Price,NumberOfServices,Vat_Percentage,'' as RowSummary," & CustomerFlatDiscount & ",case when " & CustomerFlatDiscount & " >0 then 'Customer Type Disc' else '' end ,Price-(" & CustomerFlatDiscount & "* Price/100)  from View_Services_Pricing where Service_BarCode='" & FixQuotes(ServiceBarCode) & "'", RowSelected, grdMainService, True, False)
                    Else

                        FillGridAddFromRow("Select 0 as id,'' as srno,Service_BarCode,Service_Code,ServiceName,Price,NumberOfServices,Vat_Percentage,'' as RowSummary," & CustomerFlatDiscount & ",case when " & CustomerFlatDiscount & " >0 then 'Customer Type Disc' else '' end ,Price-(" & CustomerFlatDiscount & "* Price/100)   from View_Services_Pricing where Service_BarCode='" & FixQuotes(ServiceBarCode) & "'", RowSelected, grdMainService, False, False)
                    End If

                    ' Totals and grid values are recalculated only when the fill left a service
                    ' code in column 3.
                    If Len(grdMainService.Item(RowSelected, 3)) > 0 Then
                        UpdateTotals()
                        UpdateGridValues()
                    End If

                Catch ex As Exception
                    ' Errors from either query or from the fill are shown with Err.Description.
                    MsgBox("Error in getting Product Details " & Err.Description, MsgBoxStyle.Information, AppTitle)
                    Exit Function
                End Try

            End If

        End If

    End Function


    ''' <summary>
    ''' Only an edit in column 7 triggers the clash scan; every edit that is not rejected ends by
    ''' refreshing the row summary.
    ''' </summary>
    Private Sub grdSubService_AfterEdit1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdSubService.AfterEdit
        Dim i As Integer
        Dim DelvStartDate1, DelvStartDate2 As String
        Dim DelvEndDate1, DelvEndDate2 As String
        Dim MinuteCalc As Object
        Dim TimeCalc1 As Decimal

        If grdSubService.Col = 7 Then
            For i = 1 To grdSubService.Rows.Count - 1
                ' The edited row is RowSel; each other row with a service in column 2, a start in
                ' column 5 and a value in column 7 is compared with it, using column 11 as an
                ' hours:minutes duration.
                If i <> (grdSubService.RowSel) Then
                    If Len(grdSubService.Item(i, 2)) > 0 Then
                        If grdSubService.Item(i, 5) IsNot Nothing And grdSubService.Item(i, 7) <> "" Then
                            MinuteCalc = Split(grdSubService.Item(i, 11), ":")
                            TimeCalc1 = CDec((MinuteCalc(0) * 60) + MinuteCalc(1))
                            DelvStartDate1 = FormatDateAlongTime(grdSubService.Item(i, 5))
                            DelvEndDate1 = FormatDateAlongTime(DateAdd(DateInterval.Minute, TimeCalc1, grdSubService.Item(i, 5)))

                            ' The edited row's span is recomputed on each pass although it does
                            ' not change. Example: other row 10:00–11:00 and edited row
                            ' 10:30–11:30 meet the first term below, since 10:00 < 10:30 and 11:00
                            ' > 10:30.
                            MinuteCalc = Split(grdSubService.Item(grdSubService.RowSel, 11), ":")
                            TimeCalc1 = CDec((MinuteCalc(0) * 60) + MinuteCalc(1))
                            DelvStartDate2 = FormatDateAlongTime(grdSubService.Item(grdSubService.RowSel, 5))
                            DelvEndDate2 = FormatDateAlongTime(DateAdd(DateInterval.Minute, TimeCalc1, grdSubService.Item(grdSubService.RowSel, 5)))

                            ' Equal start times also count as a clash here.
                            If ((DelvStartDate1 < DelvStartDate2 And DelvEndDate1 > DelvStartDate2) Or _
                                (DelvStartDate1 < DelvEndDate2 And DelvEndDate1 > DelvEndDate2) Or _
                                 (DelvStartDate1 = DelvStartDate2)) And _
                                grdSubService.Item(i, 6) = grdSubService.Item(grdSubService.RowSel, 6) Then

                                MsgBox("Appointment Slot is Already defined against " & grdSubService.Item(i, 2), MsgBoxStyle.Information, AppTitle)
                                ' A clash clears the edited row's column 7 and exits before
                                ' AddRowSummary, so the rejected value is never summarised.
                                grdSubService.Item(grdSubService.RowSel, 7) = ""
                                Exit Sub
                            End If
                            ' This check matches on column 7 itself, has no equal-start term and
                            ' tests the end with >=. Other row 10:30–11:00 against edited row
                            ' 10:00–11:00 is flagged, because 10:30 < 11:00 and 11:00 >= 11:00.
                            If ((DelvStartDate1 < DelvStartDate2 And DelvEndDate1 > DelvStartDate2) Or _
                                (DelvStartDate1 < DelvEndDate2 And DelvEndDate1 >= DelvEndDate2)) And _
                                grdSubService.Item(i, 7) = grdSubService.Item(grdSubService.RowSel, 7) Then

                                MsgBox("Appointment Slot is Already defined against " & grdSubService.Item(i, 2), MsgBoxStyle.Information, AppTitle)
                                grdSubService.Item(grdSubService.RowSel, 7) = ""
                                Exit Sub
                            End If

                        End If
                    End If
                End If
            Next i
        End If

        ' Reached when the edit was outside column 7 or no clash was found.
        AddRowSummary()

    End Sub


End Class
