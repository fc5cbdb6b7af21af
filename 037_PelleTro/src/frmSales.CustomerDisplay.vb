' Applies customer-type price reductions and manual discounts to rows of the sales grid, and sends
' sale text to the customer-facing displays. The grid is the shared state: column 5 is the count,
' column 6 the unit price, column 7 the reduction text in the form "amount @ label", and column 9
' the line total. LineDisplay builds two lines from a row and the net total, then hands them to
' LineDisplayText. LineDisplayText fans them out to a second monitor, a second serial display, a
' vendor display and the main serial port, each chosen by a setting. Closing the form can delete
' the pending lines and makes the main menu visible again.
Option Explicit On

Imports System.IO.Ports
Imports ADODB

Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

#Region "Local Variables"
#End Region

    'Checks if the customer qualifies for any price reduction and 
    'deducts the amount. A price reduction is only given to an existing customer when the
    'product allows it and when there is a price reduction set for the different customer types
#Region "Promotions"

    Private Sub CheckForCustomerTypePriceReduction(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim rsTemp As New Recordset
        Try
            Dim ReductionAmount, ProductCentralPrice, ReductionInPerc As Decimal
            Dim TypeExists As Boolean = False
            ' Single quotes are doubled so that a value containing an apostrophe stays inside its
            ' quoted SQL literal.
            Dim SafeProductCode As String = Replace(CentralProductCode, "'", "''")
            Dim SafeCustomerType As String = Replace(TypeOfCustomer, "'", "''")

            ' A row is found only when a price entry exists for this product and customer type
            ' whose Number_Of_Items is at or below the quantity.
            rsTemp = FetchRs("Select CentralProductCode from CustomerType_Product_Qty_PriceList where CentralProductCode='" & SafeProductCode & "' and Number_Of_Items<=" & Quantity & " and CustomerType= (Select Customer_TypeID from Customer_Types where Customer_Type='" & SafeCustomerType & "')")
            If Not rsTemp.EOF Then
                'Check if the customer type exists
                TypeExists = True
            End If
            rsTemp.Close()
            'Get the Reduction Amount in Percentage 
            If TypeExists = True Then
                ' The 'T' or 'F' flag tells the procedure whether the customer-type lookup above
                ' matched.
                rsTemp = FetchRs("Sp_GetPriceReductionForCustomers '" & SafeProductCode & "'," & Quantity & ",'" & SafeCustomerType & "','T'")
            Else
                rsTemp = FetchRs("Sp_GetPriceReductionForCustomers '" & SafeProductCode & "'," & Quantity & ",'" & SafeCustomerType & "','F'")
            End If

            ' The unit price in effect now is the line total divided by the count. A line of 20.00
            ' for 2 items gives 10.00.
            If Not rsTemp.EOF Then
                'Get the Product Price before the reduction
                ProductCentralPrice = CDec((grdSales(RowNumber, 9)) / grdSales(RowNumber, 5))
                'Use Customer Type as First, if it exists. Otherwise use the Customer Flat
                If TypeExists = False Then
                    ' With no type entry, the flat customer discount applies, but a row whose
                    ' column 22 is true gets none.
                    ReductionInPerc = getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value)
                    If GetBooleanValue(grdSales(RowNumber, 22)) = True Then
                        ReductionInPerc = CDec(0)
                    End If
                Else
                    ' With a type entry, a row whose column 22 is true takes only the type
                    ' percentage. Other rows take the larger of the type and flat percentages, so
                    ' 15 against 10 gives 15.
                    If GetBooleanValue(grdSales(RowNumber, 22)) = True Then
                        ReductionInPerc = getDecimalValue(rsTemp.Fields("Discount_Percentage").Value)
                    Else
                        ReductionInPerc = IIf(getDecimalValue(rsTemp.Fields("Discount_Percentage").Value) > getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value), getDecimalValue(rsTemp.Fields("Discount_Percentage").Value), getDecimalValue(rsTemp.Fields("CustomerFlatDisc").Value))
                    End If
                End If

                ' Codes 9999 and 0000 and weight products are priced from the grid's own unit
                ' price. Every other product is priced from the ProductPrice field.
                If grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct" Then
                    ReductionAmount = CDec((grdSales(RowNumber, 6)) * ReductionInPerc / 100)
                Else
                    ReductionAmount = CDec((rsTemp.Fields("ProductPrice").Value) * ReductionInPerc / 100)
                End If


                'Compare the Selling Price and the Central Price 
                If CDec(If(grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct", CDec(grdSales(RowNumber, 6)), CDec(rsTemp.Fields("ProductPrice").Value)) - ReductionAmount) < ProductCentralPrice Then
                    'Do the Price Reduction
                    ReductionAmount = CDec(ReductionAmount * grdSales(RowNumber, 5))
                    ' This is reached only when the reduced unit price is below the current unit
                    ' price. With 10.00 at 15%, the reduction is 1.50, and 8.50 < 10.00. The row
                    ' is then rewritten: 1.50 × 2 = 3.00 goes to column 7 as "3.00 @ Customer
                    ' Reduction", and the total becomes 2 × 10 − 3 = 17.00.
                    grdSales(RowNumber, 6) = IIf(grdSales(RowNumber, 0) = "9999" Or grdSales(RowNumber, 0) = "0000" Or getStringValue(grdSales(RowNumber, 2), True) = "WeightProduct", grdSales(RowNumber, 6), rsTemp.Fields("ProductPrice").Value)
                    grdSales(RowNumber, 7) = Format(ReductionAmount, "0.00") & " @ Customer Reduction"
                    grdSales(RowNumber, 8) = ""
                    grdSales(RowNumber, 9) = grdSales(RowNumber, 5) * grdSales(RowNumber, 6) - ReductionAmount
                End If
            End If
            rsTemp.Close()
            rsTemp = Nothing

        Catch ex As Exception
            ' The recordset is closed only if still open, then the error text is shown and the row
            ' is left unchanged.
            If rsTemp IsNot Nothing AndAlso rsTemp.State = ObjectStateEnum.adStateOpen Then rsTemp.Close()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

#End Region

    'Function to update entries after applying a discount
    Private Sub UpdateRowAfterDiscount(ByVal DiscValue As Decimal, ByVal DiscType As Char, ByVal SelectedRow As Integer, ByVal SelectedCol As Integer)
        ' The starting point is the gross line price less any amount already written before the
        ' "@" in column 7. For "3.00 @ …" with a price of 10 and a count of 2, that gives 17.
        Dim CurrentSellingPrice As Decimal
        If grdSales(SelectedRow, 7) <> "" Then
            CurrentSellingPrice = CDec(grdSales(SelectedRow, 6) * grdSales(SelectedRow, 5) - Trim(Mid(CStr(grdSales(SelectedRow, 7)), 1, InStr(CStr(grdSales(SelectedRow, 7)), "@", CompareMethod.Text) - 1)))
        Else
            CurrentSellingPrice = (CDec(grdSales(SelectedRow, 6) * grdSales(SelectedRow, 5)))
        End If

        ' "V" takes a fixed amount off per item. With 17 and a value of 1 for 2 items, the result
        ' is 15.
        If DiscType = "V" Then
            grdSales(SelectedRow, 9) = CurrentSellingPrice - (grdSales(SelectedRow, 5) * DiscValue)
        ElseIf DiscType = "P" Then
            ' "P" takes a percentage of the effective unit price, rounded to two places. With 8.50
            ' at 10% for 2 items, 1.70 comes off, leaving 15.30.
            Dim UnitPrice As Decimal = CurrentSellingPrice / grdSales(SelectedRow, 5)
            grdSales(SelectedRow, 9) = CurrentSellingPrice - (FormatNumber(grdSales(SelectedRow, 5) * (UnitPrice * DiscValue / 100), 2))
        End If
        ' FillTotals runs after the line total changes.
        FillTotals(False)
    End Sub

    Private Sub lblOverallDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region "LineDisplay"
    Private Sub LineDisplay(ByVal RowNumber As Integer)
        ' Row 0 is treated as the header, so a grid with only that row counts as empty.
        If grdSales.Rows.Count > 1 Then
            ' Text is sent only when the last row has a description. A grid with rows but an empty
            ' last description sends nothing.
            If Len(grdSales(grdSales.Rows.Count - 1, 3)) > 0 Then
                ' Newlines in the description become spaces so the text stays on one display line.
                Dim Line1 As String = CStr(grdSales(RowNumber, 5)) & "*" & Replace(grdSales(RowNumber, 3), vbNewLine, " ") & CStr(Chr(156)) & Format(grdSales(RowNumber, 9), "0.00")
                Dim Line2 As String = "Total " & Chr(156) & lblNettAmounttoPay.Text

                LineDisplayText(Line1, Line2, False)
            End If
        Else
            ' An empty grid sends the Appinfo(11) text as the only line.
            LineDisplayText(Appinfo(11), "", False)
        End If
    End Sub

#End Region

#Region "ModuleVariables"
    Private Sub frmSales_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Focus is put on the product code box whenever the form is entered or activated, so input
        ' lands there.
        txtProductCode.Select()
    End Sub

    Private Sub frmSales_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtProductCode.Focus()
    End Sub

#End Region


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblTime.Text = Now
        'expiry blink
        If Now.Second Mod 2 = 0 Then
            lnkExpiryDays.Visible = True
        Else
            lnkExpiryDays.Visible = False
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If grdSales.Rows.Count > 1 Then
            Dim DialogForm As New frmdialogForm
            ' Leaving with rows present needs confirmation first.
            DialogForm.DIALOGINPUTS("Are you sure you want to exit the the Current Order without saving?", True, "YES", True, "NO", False)
            DialogForm.setButtonColors = True
            DialogForm.ShowDialog()

            If DialogForm.ReturnedString = "YES" Then
                ' Data rows start at 1, and each one is passed to DeletedLines before the form
                ' closes.
                For DeletedRows = 1 To grdSales.Rows.Count - 1
                    DeletedLines(DeletedRows)
                Next
                Me.Close()
            Else
                ' On NO the sub exits, so the main-menu restore below is skipped.
                txtProductCode.Focus()
                Exit Sub
            End If
        Else
            ' An empty sale resets the customer display before closing.
            LineDisplayText(Appinfo(11), "", False)
            Me.Close()
        End If

        'enable main screen
        For i = 0 To NewMainScreen.Menu.MenuItems.Count - 1
            ' Every main menu item becomes visible again, except the appointments menu, which is
            ' hidden.
            NewMainScreen.Menu.MenuItems(i).Visible = True
            NewMainScreen.mnuAppointmentsBookings.Visible = False

        Next
    End Sub

    Private Sub frmSales_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The shared form reference is cleared so that a new sales screen can be created later.
        NewSalesScreen = Nothing
    End Sub


#Region "LineDisplay"
    Private Sub LineDisplayText(ByVal Line1 As String, ByVal Line2 As String, Optional ByVal fortylines As Boolean = False)
        Dim DisplayProductPrice As String = ""

        If HasSecondMonitor = True Then
            ' On the second monitor, character 156 is replaced with a space.
            SecondMonitor_HeaderText = Replace(Line1, Chr(156), " ")
        End If

        If SECONDCUSTOMERDISPLAY = "Yes" Then
            WritetoSecondCustomerDisplay(Line1, Line2)
        End If

        ' Appinfo(5) selects a vendor display driven through the POS class on the port in
        ' Appinfo(6). All three branches differ only in the company type.
        If Appinfo(5) = "Toshiba" Then
            Dim myDisplay As New JalvaTro.clsPOS
            myDisplay.DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.Toshiba, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            myDisplay = Nothing
        End If

        If Appinfo(5) = "Epson" Then
            Dim myDisplay As New JalvaTro.clsPOS
            myDisplay.DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.Epson, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            myDisplay = Nothing
        End If

        If Appinfo(5) = "IBM" Then
            Dim myDisplay As New JalvaTro.clsPOS
            myDisplay.DisplayCustomerDisplay(JalvaTro.clsPOS.CompanyType.IBM_Display, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            myDisplay = Nothing
        End If

        ' This setting stops here, before the main serial port is touched.
        If Appinfo(17) = "NotConnected" Then Exit Sub

        'end toshiba
        Dim Line1Str As String = ""
        Dim Line2Str As String = ""
        ' Unless forty-column mode is asked for, each line defaults to 20 spaces, so an empty line
        ' blanks its row. A non-empty line is replaced by the GetLineDisplayText result.
        If fortylines = False Then
            Line1Str = Line1Str.PadLeft(20)
            Line2Str = Line2Str.PadLeft(20)
        End If

        If Len(Line1) > 0 Then Line1Str = GetLineDisplayText(Line1)
        If Len(Line2) > 0 Then Line2Str = GetLineDisplayText(Line2)
        'This is the size of the text allowed for the String

        Dim p As New Rs232
        Try
            With p
                .Port = Appinfo(9)
                ' A configured baud rate above zero is used. Otherwise the port runs at 9600, 8
                ' data bits, 1 stop bit, no parity, with a 2-second timeout.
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
            With p
                .Open()
                .Dtr = True
                .Rts = True
                .Write(Line1Str & Line2Str)

                ' When enabled, each written line is appended to a text file with its length, for
                ' checking what the display received.
                If WritetotextfileDisplay = "Yes" Then
                    Dim file As System.IO.StreamWriter
                    file = New System.IO.StreamWriter("C:\obsatiaCSV\CUSTOMERDISPLAYDATA.TXT", True)
                    file.WriteLine(Line1Str & "-" & Len(Line1Str))
                    file.WriteLine(Line2Str & "-" & Len(Line2Str))
                    file.Close()
                    file = Nothing
                End If

                .Close()
            End With
            p = Nothing
        Catch ex As Exception
            ' Closing the port inside its own Try keeps a failed close from hiding the original
            ' error, which is then shown.
            Try
                p.Close()
            Catch
            End Try
            p = Nothing
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)

        End Try
    End Sub

#End Region

#Region "Write To Second Customer Display"

    Private Sub WritetoSecondCustomerDisplay(ByVal Line1 As String, ByVal Line2 As String)
        Try
            Dim Line1Str As String = ""
            Dim Line2Str As String = ""
            ' Empty lines are always padded to 20 spaces here, because this display has no
            ' forty-column option.
            Line1Str = Line1Str.PadLeft(20)
            Line2Str = Line2Str.PadLeft(20)
            If Len(Line1) > 0 Then Line1Str = GetLineDisplayText(Line1)
            If Len(Line2) > 0 Then Line2Str = GetLineDisplayText(Line2)
            'This is the size of the text allowed for the String
            Dim p As New Rs232
            Try
                With p
                    .Port = SECONDCUSTOMERDISPLAY_PORTNO
                    .BaudRate = SECONDCUSTOMERDISPLAY_BAUDRATE
                    .DataBit = 8
                    .StopBit = Rs232.DataStopBit.StopBit_1
                    .Parity = Rs232.DataParity.Parity_None
                    ' The 200 ms timeout is shorter than the main port's timeout.
                    .Timeout = 200
                End With
                With p
                    .Open()
                    .Dtr = True
                    .Rts = True
                    .Write(Line1Str & Line2Str)
                    .Close()
                End With
                p = Nothing
            Catch ex As Exception
                ' Port errors here are swallowed after the close attempt. Only failures outside
                ' the port block reach the message box.
                Try
                    p.Close()
                Catch
                End Try
                p = Nothing
            End Try
        Catch : MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

#End Region


End Class
