' Shows sale lines on customer-facing displays and applies customer-type price reductions and
' manual discounts to rows of the grdSales grid. CheckForCustomerTypePriceReduction and
' UpdateRowAfterDiscount write a reduction amount into column 7 and a line total into column 9,
' and FillTotals then recomputes the order totals. LineDisplay formats a row into two text lines.
' LineDisplayText sends those lines to every configured output: the second-monitor header, a
' second serial display, a vendor driver and the main serial display. The closing handlers restore
' the main menu when the form goes away.
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Management
Imports System.IO
Imports C1.Win.C1FlexGrid
Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reduces a row's price when the customer's type earns a bigger discount than the row already
    ''' has. Example: a price of 10 at 15% gives a reduction of 1.50 per unit. If the row has a
    ''' total of 20 for a quantity of 2, the current unit net is 10, and 8.50 is below that. The
    ''' reduction becomes 3.00, column 7 reads "3.00 @ Customer Reduction" and column 9 becomes 17.
    ''' </summary>
    Private Sub CheckForCustomerTypePriceReduction(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim rsTemp As New ADODB.Recordset
        Try
            Dim decProposedDiscountPrice As Decimal
            Dim decQualifyingQty As Decimal
            Dim Discpercent As Decimal
            Dim HasQtyPrice As Boolean = False
            ' Finds whether a quantity-break price exists for this customer type at or below the
            ' ordered quantity. The result picks the T or F flag that is passed to the stored
            ' procedure.
            rsTemp = FetchRs("Select CentralProductCode from CustomerType_Product_Qty_PriceList where CentralProductCode='" & Replace(CentralProductCode, "'", "''") & "' and Number_Of_Items<=" & Quantity & " and CustomerType= (Select Customer_TypeID from Customer_Types where Customer_Type='" & Replace(TypeOfCustomer, "'", "''") & "')")

            If rsTemp.EOF = False Then
                HasQtyPrice = True

            End If
            ' Closed before rsTemp is reused for the stored-procedure result, which the Close
            ' further down releases.
            rsTemp.Close()

            If HasQtyPrice = True Then

                rsTemp = FetchRs("Sp_GetPriceReductionForCustomers '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & ",'" & Replace(TypeOfCustomer, "'", "''") & "','" & "T" & "'")
            Else

                rsTemp = FetchRs("Sp_GetPriceReductionForCustomers '" & Replace(CentralProductCode, "'", "''") & "'," & Quantity & ",'" & Replace(TypeOfCustomer, "'", "''") & "','" & "F" & "'")

            End If
            If rsTemp.EOF = False Then

                ' Despite its name, this holds the row's current net unit price: the line total
                ' divided by column 5.
                decQualifyingQty = grdSales(RowNumber, 9) / grdSales(RowNumber, 5)

                ' With no quantity-break price, only the flat customer discount applies, and a
                ' true value in column 22 cancels it.
                If HasQtyPrice = False Then 'Use Customer Flat Discount
                    Discpercent = getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value)

                    If GetBooleanValue(grdSales(RowNumber, 22)) = True Then Discpercent = 0
                Else

                    ' With a quantity-break price, a true column 22 uses only the quantity
                    ' discount; otherwise the larger of the two percentages wins.
                    If GetBooleanValue(grdSales(RowNumber, 22)) = True Then
                        Discpercent = getDecimalValue(rsTemp.Fields("Discount_Percentage").Value)

                    Else
                        'take the bigger between Customer type Discount And Normal Discount
                        Discpercent = IIf(getDecimalValue(rsTemp.Fields("Discount_Percentage").Value) > getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value), getDecimalValue(rsTemp.Fields("Discount_Percentage").Value), getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value))
                    End If
                End If

                ' Rows with code 9999 or 0000, and weighed products, carry their own price in
                ' column 6. Every other row is priced from the database ProductPrice.
                If grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct" Then
                    decProposedDiscountPrice = (grdSales(RowNumber, 6) * Discpercent) / 100
                Else
                    decProposedDiscountPrice = (rsTemp.Fields("ProductPrice").Value * Discpercent) / 100
                End If

                Dim decPrice As Decimal
                If grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct" Then
                    decPrice = grdSales(RowNumber, 6)
                Else
                    decPrice = rsTemp.Fields("ProductPrice").Value
                End If

                ' Applies the reduction only when it lowers the unit price below what the row
                ' already charges, so an existing better deal is kept.
                If (decPrice - decProposedDiscountPrice) < decQualifyingQty Then
                    decProposedDiscountPrice = decProposedDiscountPrice * grdSales(RowNumber, 5)

                    grdSales(RowNumber, 6) = IIf(grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct", grdSales(RowNumber, 6), rsTemp.Fields("ProductPrice").Value)

                    grdSales(RowNumber, 7) = Format(decProposedDiscountPrice, "0.00") & " @ Customer Reduction"

                    grdSales(RowNumber, 8) = ""
                    ' Column 8 is cleared and the total is rebuilt as quantity times price minus
                    ' the whole reduction.
                    grdSales(RowNumber, 9) = (grdSales(RowNumber, 5) * grdSales(RowNumber, 6)) - decProposedDiscountPrice
                End If

            End If

            rsTemp.Close()
            rsTemp = Nothing
        Catch ex As Exception
            If rsTemp IsNot Nothing AndAlso rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes column 9 from a value discount ("V") or a percentage discount ("P") applied on
    ''' top of any customer reduction. Any other DiscType leaves column 9 as it is, and the totals
    ''' are still refreshed.
    ''' </summary>
    Private Sub UpdateRowAfterDiscount(ByVal DiscValue As Decimal, ByVal DiscType As Char, ByVal SelectedRow As Integer, ByVal SelectedCol As Integer)
        Dim decTotal As Decimal
        'First action should be to resolve customer reductions ie so that its not included in dicsounts.
        If grdSales(SelectedRow, 7) <> "" Then 'Its already discounted and in grid as customer reduction
            ' Reads the number before the "@" in column 7 written by
            ' CheckForCustomerTypePriceReduction. Example: price 10, quantity 2 and "3.00 @ ..."
            ' give 17.
            decTotal = (grdSales(SelectedRow, 6) * grdSales(SelectedRow, 5)) - Trim(Mid(grdSales(SelectedRow, 7), 1, InStr(grdSales(SelectedRow, 7), "@", CompareMethod.Text) - 1))
        Else
            decTotal = grdSales(SelectedRow, 6) * grdSales(SelectedRow, 5)
        End If


        If DiscType = "V" Then 'It is a Value Discount
            ' Value discount per unit: with decTotal 17, quantity 2 and a discount of 1, the line
            ' becomes 15.
            grdSales(SelectedRow, 9) = decTotal - (grdSales(SelectedRow, 5) * DiscValue)
        ElseIf DiscType = "P" Then 'It is a percentage Discount

            Dim decUnitPrice As Decimal
            decUnitPrice = decTotal / grdSales(SelectedRow, 5)

            ' The percentage is taken from the reduced unit price. Example: 17/2 = 8.50, and at
            ' 10% the discount is 2 × 0.85 = 1.70, leaving 15.30. The discount is rounded to two
            ' places before it is subtracted.
            grdSales(SelectedRow, 9) = decTotal - FormatNumber(grdSales(SelectedRow, 5) * ((decUnitPrice * DiscValue) / 100), 2)
        End If

        'Fill Total Fields
        FillTotals(False)
    End Sub

    Private Sub lblOverallDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the two display lines for a row: quantity (or weight with "kg"), description, the
    ''' Chr(156) marker and the line total, then the order's net amount. Line breaks in the
    ''' description are turned into spaces so it stays on one line.
    ''' </summary>
    Private Sub LineDisplay(ByVal RowNumber As Integer)
        ' A count of one means only the header row is left, so the Appinfo(11) message is shown
        ' instead of a sale line.
        If grdSales.Rows.Count > 1 Then
            If Len(grdSales(RowNumber, 3)) > 0 Then
                Dim Line1 As String
                If getDecimalValue(grdSales(RowNumber, 19)) > 0 Then
                    Line1 = grdSales(RowNumber, 19) & "kg" & "*" & Replace(Replace(Replace(grdSales(RowNumber, 3), vbCrLf, " "), Chr(10), " "), Chr(13), " ") & Chr(156) & Format(grdSales(RowNumber, 9), "0.00")
                Else
                    Line1 = grdSales(RowNumber, 5) & "*" & Replace(Replace(Replace(grdSales(RowNumber, 3), vbCrLf, " "), Chr(10), " "), Chr(13), " ") & Chr(156) & Format(grdSales(RowNumber, 9), "0.00")
                End If

                Dim Line2 As String = "Total " & Chr(156) & lblNettAmounttoPay.Text
                LineDisplayText(Line1, Line2)
            End If
        Else
            LineDisplayText(Appinfo(11), "")
        End If
    End Sub

    Private Sub frmSales_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        txtProductCode.Select()
    End Sub

    Private Sub frmSales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtProductCode.Focus()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblTime.Text = Date.Now

        ' Shows the link on even seconds and hides it on odd ones, so it blinks while the timer
        ' runs.
        If Date.Now.Second Mod 2 = 0 Then
            lnkExpiryDays.Visible = True
        Else
            lnkExpiryDays.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' With sale lines present, closing needs a YES. DeletedLines is called for rows 1 onward, row
    ''' 0 being the header. A NO returns early, so the menu reset below only runs when the form
    ''' actually closes.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dim I As Integer
        If grdSales.Rows.Count > 1 Then
            With New frmdialogForm
                .DIALOGINPUTS("Are you sure you want to exit the the Current Order without saving?", True, "YES", True, "NO", False)
                .setButtonColors = True
                .ShowDialog()
                If .ReturnedString = "YES" Then
                    For I = 1 To grdSales.Rows.Count - 1
                        DeletedLines(I)
                    Next
                    Me.Close()

                Else
                    txtProductCode.Focus()
                    Exit Sub
                End If
            End With
        Else
            LineDisplayText(Appinfo(11), "")
            Me.Close()
        End If

        ' Makes every main menu item visible again, while keeping mnuAppointmentsBookings hidden.
        For I = 0 To NewMainScreen.Menu.MenuItems.Count - 1
            NewMainScreen.Menu.MenuItems(I).Visible = True
            NewMainScreen.mnuAppointmentsBookings.Visible = False
        Next

    End Sub

    Private Sub frmSales_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the NewSalesScreen variable when this form closes.
        NewSalesScreen = Nothing
    End Sub

    ''' <summary>
    ''' Sends the same two lines to each configured display in turn. The second-monitor header gets
    ''' Chr(156) replaced by a space. The second serial display and the clsPOS driver, chosen by the
    ''' Appinfo(5) value, are also fed. The direct serial write comes last.
    ''' </summary>
    Private Sub LineDisplayText(ByVal Line1 As String, ByVal Line2 As String, Optional ByVal fortylines As Boolean = False)
        Dim DisplayFirstLine As String = ""
        If HasSecondMonitor = True Then

            SecondMonitor_HeaderText = Replace(Line1, Chr(156), " ")
        End If
        If SECONDCUSTOMERDISPLAY = "Yes" Then
            WritetoSecondCustomerDisplay(Line1, Line2)
        End If
        If Appinfo(5) = "Toshiba" Then
            With New JalvaTro.clsPOS
                .DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.Toshiba, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))

            End With
        End If
        If Appinfo(5) = "Epson" Then
            With New JalvaTro.clsPOS
                .DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.EpsonFrance, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))

            End With
        End If
        If Appinfo(5) = "IBM" Then
            With New JalvaTro.clsPOS
                .DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.IBM, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            End With
        End If

        ' This check comes after the second display and the driver calls, so those outputs are fed
        ' even when the main serial display is marked not connected.
        If Appinfo(17) = "NotConnected" Then Exit Sub
        Dim FirstLine, SecondLine As String
        FirstLine = "" : SecondLine = ""

        ' Twenty blank characters are the default for each line, so an empty line still overwrites
        ' the old text on the display. With fortylines, an empty line sends nothing.
        If fortylines = False Then
            FirstLine = FirstLine.PadLeft(20)
            SecondLine = SecondLine.PadLeft(20)

        End If
        If Len(Line1) > 0 Then
            FirstLine = GetLineDisplayText(Line1)
        End If

        If Len(Line2) > 0 Then
            SecondLine = GetLineDisplayText(Line2)
        End If

        Dim r As New Rs232


        Try
            'Programmed Functions ....
            With r
                .Port = Appinfo(9)

                ' Uses the configured baud rate when it is positive and falls back to 9600. The
                ' port is set to 8 data bits, 1 stop bit, no parity and a 2-second timeout.
                If combaudrate > 0 Then
                    .BaudRate = combaudrate
                Else
                    .BaudRate = 9600

                End If
                .DataBit = 8
                .StopBit = Rs232.DataStopBit.StopBit_1
                .Parity = Rs232.DataParity.Parity_None
                .Timeout = 2000
            End With
            r.Open()

            ' DTR and RTS are raised after Open, before the text is written.
            r.Dtr = True
            r.Rts = True

            'Write Msg...

            r.Write(FirstLine & SecondLine)


            ' When enabled, appends each line and its length to a text file for checking what was
            ' sent.
            If WritetotextfileDisplay = "Yes" Then
                Dim A As New StreamWriter("C:\obsatiaCSV\CUSTOMERDISPLAYDATA.TXT", True)
                A.WriteLine(FirstLine & "-" & Len(FirstLine))
                A.WriteLine(SecondLine & "-" & Len(SecondLine))
                A.Close()
                A = Nothing
            End If


            r.Close()
            r = Nothing
        Catch ex As Exception

            ' The port is closed inside its own Try so that a failed Close cannot hide the
            ' original error, which is then shown to the user.
            Try
                r.Close()
            Catch
            End Try
            r = Nothing
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
            'Connection Error...
        End Try
    End Sub
    ''' <summary>
    ''' Writes the two lines to the second customer display over its own configured port and baud
    ''' rate. It always pads empty lines to 20 blanks and uses a 200 ms timeout.
    ''' </summary>
    Private Sub WritetoSecondCustomerDisplay(ByVal Line1 As String, ByVal Line2 As String)
        Try

            Dim FirstLine As String = ""
            Dim SecondLine As String = ""

            FirstLine = FirstLine.PadLeft(20)
            SecondLine = SecondLine.PadLeft(20)
            If Len(Line1) > 0 Then
                FirstLine = GetLineDisplayText(Line1)
            End If

            If Len(Line2) > 0 Then
                SecondLine = GetLineDisplayText(Line2)
            End If

            Dim r As New Rs232

            Try
                'Programmed Functions ....
                With r
                    .Port = SECONDCUSTOMERDISPLAY_PORTNO
                    .BaudRate = SECONDCUSTOMERDISPLAY_BAUDRATE
                    .DataBit = 8
                    .StopBit = Rs232.DataStopBit.StopBit_1
                    .Parity = Rs232.DataParity.Parity_None
                    .Timeout = 200
                End With
                r.Open()

                r.Dtr = True
                r.Rts = True

                'Write Msg...

                r.Write(FirstLine & SecondLine)

                r.Close()
                r = Nothing
            Catch ex As Exception

                ' Errors from the port are swallowed here with no message. Only failures outside
                ' the port block reach the outer Catch, which logs them and shows them to the
                ' user.
                Try
                    r.Close()
                Catch
                End Try
                r = Nothing
                'Connection Error...
            End Try
        Catch ex As Exception
            CaptureFailedLog(Err.Description, "Writetosecondcustomerdisplay-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

End Class
