' Shows the current sale on customer-facing displays and applies customer-type price reductions to
' lines in the sales grid. CheckForCustomerTypePriceReduction and UpdateRowAfterDiscount rewrite a
' row's discount text (column 7) and line amount (column 9). LineDisplay builds a two-line summary
' of one row and passes it to LineDisplayText. LineDisplayText fans that text out to a second
' monitor, an optional second serial display, a vendor POS driver chosen by Appinfo(5), and a
' primary serial port. Grid rows from 1 up hold sale lines, so Rows.Count > 1 means the order has
' at least one line.
Imports JalvaTro
Imports ADODB
Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the price reduction for this row's customer type and applies it only when it beats
    ''' the row's current unit price. Example: ProductPrice 10, discount 15%, quantity 2, current
    ''' line amount 18 (unit 9). The discount is 1.5, and 8.5 &lt; 9, so column 9 becomes 2*10 - 3 =
    ''' 17. If the current unit were 8, the row stays as it is.
    ''' </summary>
    Private Sub CheckForCustomerTypePriceReduction(ByVal RowNumber As Integer, ByVal CentralProductCode As String, ByVal Quantity As Integer, ByVal Discount As String)
        Dim rs1 As New ADODB.Recordset
        Try

            Dim DiscountValue1, DiscountValue2, UnitPrice, CustomerDiscount As Decimal
            Dim ProductHasCustomerPriceList As Boolean = False
            Dim SafeProductCode As String = Replace(CentralProductCode, "'", "''")
            Dim SafeCustomerType As String = Replace(TypeOfCustomer, "'", "''")
            ' Checks whether a quantity-tiered price-list row exists for this product and customer
            ' type at or below the bought quantity. The result picks the 'T' or 'F' flag for the
            ' stored procedure.
            rs1 = FetchRs("Select CentralProductCode from CustomerType_Product_Qty_PriceList where CentralProductCode='" & SafeProductCode & "' and Number_Of_Items<=" & Quantity & " and CustomerType= (Select Customer_TypeID from Customer_Types where Customer_Type='" & SafeCustomerType & "')")
            If Not rs1.EOF Then
                ProductHasCustomerPriceList = True
            End If
            rs1.Close()
            If ProductHasCustomerPriceList = True Then
                rs1 = FetchRs("Sp_GetPriceReductionForCustomers '" & SafeProductCode & "'," & Quantity & ",'" & SafeCustomerType & "','T'")
            Else
                rs1 = FetchRs("Sp_GetPriceReductionForCustomers '" & SafeProductCode & "'," & Quantity & ",'" & SafeCustomerType & "','F'")
            End If
            If Not rs1.EOF Then
                ' The effective unit price already on the row: line amount divided by quantity. It
                ' is the baseline the new price must beat.
                UnitPrice = grdSales.Item(RowNumber, 9) / grdSales.Item(RowNumber, 5)
                If ProductHasCustomerPriceList = False Then

                    CustomerDiscount = getDecimalValue(rs1.Fields("CustomerFlatDisc").Value)
                    ' When column 22 is set and no tiered list applies, the flat customer discount
                    ' is dropped entirely.
                    If GetBooleanValue(grdSales.Item(RowNumber, 22)) Then
                        CustomerDiscount = 0
                    End If

                Else
                    If GetBooleanValue(grdSales.Item(RowNumber, 22)) Then
                        CustomerDiscount = getDecimalValue(rs1.Fields("Discount_Percentage").Value)
                    Else
                        ' Without the column 22 flag, the larger of the tier percentage and the
                        ' flat customer discount wins. For example, 12 and 8 give 12.
                        CustomerDiscount = IIf(getDecimalValue(rs1.Fields("Discount_Percentage").Value) > getDecimalValue(rs1.Fields("CustomerFlatDisc").Value), _
                                      getDecimalValue(rs1.Fields("Discount_Percentage").Value), _
                                      getDecimalValue(rs1.Fields("CustomerFlatDisc").Value))
                    End If

                End If
                ' Codes 9999 and 0000 and weight products keep the price typed into the grid.
                ' Other rows use the price the procedure returns.
                If grdSales.Item(RowNumber, 0) = "9999" Or grdSales.Item(RowNumber, 0) = "0000" Or getStringValue(grdSales.Item(RowNumber, 2), True) = "WeightProduct" Then
                    DiscountValue1 = grdSales.Item(RowNumber, 6) * CustomerDiscount / 100
                Else
                    DiscountValue1 = rs1.Fields("ProductPrice").Value * CustomerDiscount / 100

                End If
                Dim datafrmgrid As Decimal
                If grdSales.Item(RowNumber, 0) = "9999" Or grdSales.Item(RowNumber, 0) = "0000" Or getStringValue(grdSales.Item(RowNumber, 2), True) = "WeightProduct" Then
                    datafrmgrid = grdSales.Item(RowNumber, 6)
                Else
                    datafrmgrid = rs1.Fields("ProductPrice").Value
                End If

                If datafrmgrid - DiscountValue1 < UnitPrice Then

                    ' Converts the per-unit discount to a whole-line amount before writing it.
                    ' Column 7 stores it as "amount @ Customer Reduction", which
                    ' UpdateRowAfterDiscount later parses back.
                    DiscountValue1 = DiscountValue1 * grdSales.Item(RowNumber, 5)
                    grdSales.Item(RowNumber, 6) = IIf(grdSales.Item(RowNumber, 0) = "9999" Or grdSales.Item(RowNumber, 0) = "0000" Or getStringValue(grdSales.Item(RowNumber, 2), True) = "WeightProduct", grdSales.Item(RowNumber, 6), rs1.Fields("ProductPrice").Value)
                    grdSales.Item(RowNumber, 7) = Format(DiscountValue1, "0.00") & " @ Customer Reduction"
                    grdSales.Item(RowNumber, 8) = ""
                    grdSales.Item(RowNumber, 9) = grdSales.Item(RowNumber, 5) * grdSales.Item(RowNumber, 6) - DiscountValue1
                End If
            End If
            rs1.Close()
            rs1 = Nothing

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        Finally
            If rs1 IsNot Nothing AndAlso rs1.State = ObjectStateEnum.adStateOpen Then
                rs1.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Recomputes column 9 after a manual discount. Any earlier discount recorded in column 7 is
    ''' first taken off the gross amount. DiscType "V" is a per-unit value and "P" is a percentage;
    ''' any other type leaves column 9 unchanged. Column 7 itself is not updated here.
    ''' </summary>
    Private Sub UpdateRowAfterDiscount(ByVal DiscValue As Decimal, ByVal DiscType As Char, ByVal SelectedRow As Integer, ByVal SelectedCol As Integer)
        Dim RowAmount As Decimal
        If grdSales.Item(SelectedRow, 7) <> "" Then
            ' Reads the number before "@" in column 7 and subtracts it. Example: price 5, quantity
            ' 4, "2.00 @ Customer Reduction" gives 20 - 2 = 18.
            RowAmount = (grdSales.Item(SelectedRow, 6) * grdSales.Item(SelectedRow, 5)) - Trim(Mid(grdSales.Item(SelectedRow, 7), 1, InStr(grdSales.Item(SelectedRow, 7), "@", CompareMethod.Text) - 1))
        Else
            RowAmount = grdSales.Item(SelectedRow, 6) * grdSales.Item(SelectedRow, 5)
        End If

        If DiscType = "V" Then
            ' Per-unit value discount: with the 18 above and DiscValue 0.5, the result is 18 -
            ' 4*0.5 = 16.
            grdSales.Item(SelectedRow, 9) = RowAmount - (grdSales.Item(SelectedRow, 5) * DiscValue)
        ElseIf DiscType = "P" Then
            Dim UnitPrice As Decimal = RowAmount / grdSales.Item(SelectedRow, 5)
            ' Percentage discount on the net unit price, rounded to two places. With 18 over 4
            ' units, the unit is 4.5; 10% gives 4*0.45 = 1.80, so the result is 16.20.
            grdSales.Item(SelectedRow, 9) = RowAmount - FormatNumber(grdSales.Item(SelectedRow, 5) * (UnitPrice * DiscValue / 100), 2)
        End If
        ' Refreshes the order totals so they reflect the changed line amount.
        FillTotals(False)

    End Sub

    Private Sub lblOverallDiscount_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LineDisplay(ByVal RowNumber As Integer)
        If grdSales.Rows.Count > 1 Then
            If Len(grdSales.Item(RowNumber, 3)) > 0 Then
                Dim Line1, Line2 As String
                If getDecimalValue(grdSales.Item(RowNumber, 19)) > 0 Then
                    ' A positive column 19 means a weighed item, shown as "<weight>kg*". Line
                    ' breaks in the description become spaces so the text stays on one display
                    ' line.
                    Line1 = grdSales.Item(RowNumber, 19) & "kg*" & Replace(Replace(Replace(grdSales.Item(RowNumber, 3), vbCrLf, " "), vbLf, " "), vbCr, " ") & Chr(156) & Format(grdSales.Item(RowNumber, 9), "0.00")
                Else
                    Line1 = grdSales.Item(RowNumber, 5) & "*" & Replace(Replace(Replace(grdSales.Item(RowNumber, 3), vbCrLf, " "), vbLf, " "), vbCr, " ") & Chr(156) & Format(grdSales.Item(RowNumber, 9), "0.00")
                End If

                Line2 = "Total " & Chr(156) & lblNettAmounttoPay.Text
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
        lblTime.Text = Now()
        ' Flashes the expiry link once per second: visible on even seconds, hidden on odd ones.
        If Now.Second Mod 2 = 0 Then
            lnkExpiryDays.Visible = True
        Else
            lnkExpiryDays.Visible = False
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' With lines in the order, asks for confirmation first. Choosing YES runs DeletedLines for
        ' every sale row before closing. Choosing NO returns focus to the product code and leaves
        ' without touching the main menu.
        If grdSales.Rows.Count > 1 Then
            Dim DeleteSale As New frmdialogForm
            DeleteSale.DIALOGINPUTS("Are you sure you want to exit the the Current Order without saving?", True, "YES", True, "NO", False)
            DeleteSale.setButtonColors = True
            DeleteSale.ShowDialog()
            If DeleteSale.ReturnedString = "YES" Then
                For i As Integer = 1 To grdSales.Rows.Count - 1
                    DeletedLines(i)
                Next
                Me.Close()
            Else
                txtProductCode.Focus()
                Exit Sub
            End If
        Else
            LineDisplayText(Appinfo(11), "")
            Me.Close()
        End If
        ' Makes every main-screen menu item visible again while keeping the appointments menu
        ' hidden.
        For k As Integer = 0 To NewMainScreen.Menu.MenuItems.Count - 1
            NewMainScreen.Menu.MenuItems.Item(k).Visible = True
            NewMainScreen.mnuAppointmentsBookings.Visible = False
        Next
    End Sub

    Private Sub frmSales_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared reference to this form so a new sales screen is created next time.
        NewSalesScreen = Nothing
    End Sub

    ''' <summary>
    ''' Writes the two lines to each configured output. The serial port Appinfo(9) is skipped when
    ''' Appinfo(17) is "NotConnected". Serial errors are shown in a "Connection Error" box instead
    ''' of being raised.
    ''' </summary>
    Private Sub LineDisplayText(ByVal Line1 As String, ByVal Line2 As String, Optional ByVal fortylines As Boolean = False)
        Dim Bon As String = ""
        If HasSecondMonitor Then
            SecondMonitor_HeaderText = Replace(Line1, Chr(156), " ")
        End If

        If SECONDCUSTOMERDISPLAY = "Yes" Then
            WritetoSecondCustomerDisplay(Line1, Line2)
        End If
        ' Each matching vendor name in Appinfo(5) sends the text through clsPOS, using its own
        ' company type and Appinfo(6).
        If Appinfo(5) = "Toshiba" Then
            Dim POS As New clsPOS
            POS.DisplayCustomerDisplay(clsPOS.CompanyType.DynamicTower, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            POS = Nothing
        End If

        If Appinfo(5) = "Epson" Then
            Dim POS As New clsPOS
            POS.DisplayCustomerDisplay(clsPOS.CompanyType.UnknownCompany, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            POS = Nothing
        End If
        If Appinfo(5) = "IBM" Then
            Dim POS As New clsPOS
            POS.DisplayCustomerDisplay(clsPOS.CompanyType.SurePos, GetLineDisplayText(Line1), GetLineDisplayText(Line2), Appinfo(6))
            POS = Nothing
        End If

        If Appinfo(17) = "NotConnected" Then
            Exit Sub
        End If
        Dim Line11, Line21 As String
        Line11 = ""
        Line21 = ""
        ' Unless fortylines is set, each empty line becomes 20 spaces, so a blank line still
        ' covers a full row. With fortylines set, an empty line stays an empty string.
        If fortylines = False Then
            Line11 = Line11.PadLeft(20)
            Line21 = Line21.PadLeft(20)
        End If

        If Len(Line1) > 0 Then Line11 = GetLineDisplayText(Line1)
        If Len(Line2) > 0 Then Line21 = GetLineDisplayText(Line2)

        Dim CustomerDisp As New Rs232
        Try
            With CustomerDisp
                .Port = Appinfo(9)
                ' Uses the configured baud rate when it is positive, otherwise falls back to 9600.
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
            CustomerDisp.Open()
            CustomerDisp.Dtr = True
            CustomerDisp.Rts = True
            ' Sends Chr(12) before the text. An error from this write alone is swallowed, so the
            ' text write still goes ahead.
            Try

                CustomerDisp.Write(Chr(12))
            Catch ex As Exception

            End Try
            CustomerDisp.Write(Line11 & Line21)
            ' When enabled, appends each sent line and its length to a text file.
            If WritetotextfileDisplay = "Yes" Then
                Dim file As System.IO.StreamWriter
                file = New System.IO.StreamWriter("C:\obsatiaCSV\CUSTOMERDISPLAYDATA.TXT", True)
                file.WriteLine(Line11 & "-" & Len(Line11))
                file.WriteLine(Line21 & "-" & Len(Line21))

                file.Close()
                file = Nothing
            End If
            CustomerDisp.Close()
            CustomerDisp = Nothing
        Catch ex As Exception
            ' Closes the port on failure. Errors from closing are ignored, so the original error
            ' message is the one shown.
            Try
                CustomerDisp.Close()
            Catch
            End Try
            CustomerDisp = Nothing
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the same padded lines to the second serial display. It uses a 200 ms timeout, and its
    ''' port and baud rate come from their own settings.
    ''' </summary>
    Private Sub WritetoSecondCustomerDisplay(ByVal Line1 As String, ByVal Line2 As String)
        Try
            Dim Line11, Line21 As String
            Line11 = ""
            Line21 = ""
            Line11 = Line11.PadLeft(20)
            Line21 = Line21.PadLeft(20)
            If Len(Line1) > 0 Then Line11 = GetLineDisplayText(Line1)
            If Len(Line2) > 0 Then Line21 = GetLineDisplayText(Line2)
            Dim CustDisplay As New Rs232
            Try
                With CustDisplay
                    .Port = SECONDCUSTOMERDISPLAY_PORTNO
                    .BaudRate = SECONDCUSTOMERDISPLAY_BAUDRATE
                    .DataBit = 8
                    .StopBit = Rs232.DataStopBit.StopBit_1
                    .Parity = Rs232.DataParity.Parity_None
                    .Timeout = 200
                End With
                CustDisplay.Open()
                CustDisplay.Dtr = True
                CustDisplay.Rts = True
                CustDisplay.Write(Line11 & Line21)
                CustDisplay.Close()
                CustDisplay = Nothing
            Catch ex As Exception
                Try
                    CustDisplay.Close()
                Catch
                End Try
                CustDisplay = Nothing

            End Try


        Catch ex As Exception
            CaptureFailedLog(Err.Description, "Writetosecondcustomerdisplay-" & Me.Name)
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Class
