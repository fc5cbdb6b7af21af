Option Strict Off
Option Explicit On
Imports ADODB
Imports Resolution
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Data.SqlClient
Partial Public Class frmSales_V1_EV


    ''' <summary>
    ''' Any exception not caught by an inner Try ends up in the outer Catch, which only logs it, so
    ''' every setup step after the failing line is skipped and the form stays open half configured.
    ''' </summary>
    Private Sub frmSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With Me
                .MiscCtrl1.SendToBack()
                .MiscCtrl1.Visible = False
                .Panel5.SendToBack()

                ScreenResolution = 1
                ' Tills whose PrintTo is null are set to 1 before TillSettings is read below, so
                ' the isnull(PrintTo,0) default applies only when the update does not reach the
                ' row.
                ExcuteQry_SqlConn_Scalar("Update TillSettings set PrintTo=1 Where TillNo='" & FixQuotes(Appinfo(4)) & "' and PrintTo is Null")

                CheckLicenseExpiry()

                Dim rs As ADODB.Recordset
                If HasUsersonSalesScreen = "Yes" Then
                    ' Top 6 matches the six staff buttons; user code '0001' is always left out.
                    ' Buttons with no matching user keep their designer visibility.
                    Dim dttillists As DataTable = LoadDataTable("Select Top 6 Usr_Code,Usr_FName from User_Logins where IS_Deleted='N' and usr_code<>'0001' order by Usr_FName")
                    For k As Integer = 0 To dttillists.Rows.Count - 1
                        Select Case k
                            Case 0
                                .cmdUser1.Visible = True
                                .cmdUser1.Text = dttillists.Rows(k)("usr_Fname")
                                .cmdUser1.Tag = dttillists.Rows(k)("Usr_Code")
                            Case 1
                                .cmdUser2.Visible = True
                                .cmdUser2.Text = dttillists.Rows(k)("usr_Fname")
                                .cmdUser2.Tag = dttillists.Rows(k)("Usr_Code")
                            Case 2
                                .cmdUser3.Visible = True
                                .cmdUser3.Text = dttillists.Rows(k)("usr_Fname")
                                .cmdUser3.Tag = dttillists.Rows(k)("Usr_Code")
                            Case 3
                                .cmduser4.Visible = True

                                .cmduser4.Text = dttillists.Rows(k)("usr_Fname")
                                .cmduser4.Tag = dttillists.Rows(k)("Usr_Code")
                            Case 4
                                .cmduser5.Visible = True

                                .cmduser5.Text = dttillists.Rows(k)("usr_Fname")
                                .cmduser5.Tag = dttillists.Rows(k)("Usr_Code")
                            Case 5
                                .cmdUser6.Visible = True
                                .cmdUser6.Text = dttillists.Rows(k)("usr_Fname")
                                .cmdUser6.Tag = dttillists.Rows(k)("Usr_Code")

                        End Select
                        ' These run once per user row, so with no users Panel5, Panel4 and
                        ' cmdUsers keep their earlier state.
                        .Panel5.BringToFront()
                        .Panel4.SendToBack()
                        .cmdUsers.Visible = True
                    Next
                End If
                If AutoPickWt = True Then
                    .cmdCancelWeighingScale.Visible = False
                    .cmdRecalculateWeighingScale.Visible = False
                    .cmdConfirmWeighingScale.Visible = False
                End If
                rs = New ADODB.Recordset
                ' When several shop-floor locations exist, the first row returned is used. With
                ' none, the form closes before any till setting is read.
                rs = FetchRs("Select Location_code from Locations_Master where ShopFloor='Y' and Is_Deleted='N'")
                If rs.EOF = False Then
                    ShopLocation = rs.Fields("Location_code").Value
                Else
                    rs.Close()
                    rs = Nothing
                    OkMsg("Please specify a shop Location to the system")
                    Me.Close()
                    Exit Sub
                End If
                rs.Close()
                If HasLoyalty = "Yes" Then
                    Dim loyaltysetting As DataTable
                    Try
                        If HasResilience Then
                            loyaltysetting = LoadDataTable_otherdb("Select * from Customer_Loyality_Settings", HODBSETTINGS)
                        Else
                            loyaltysetting = LoadDataTable("Select * from Customer_Loyality_Settings")
                        End If
                        If loyaltysetting.Rows.Count > 0 Then
                            ValueFor1Point = loyaltysetting.Rows(0)("Valuefor1Point")
                            ValueFor1Money = loyaltysetting.Rows(0)("NumberofPointsfor1Value")
                        End If
                        loyaltysetting.Dispose()
                    Catch

                    End Try
                End If
                'GET PRINTING SETTINGS AND TILL NO
                'GET PRINTING SETTINGS AND TILL NO


                rs = FetchRs("Select isnull(PrintTo,0)  as Print1,isNull(TillID,0) as TillID,Sales,A4sales,TimeRead,DefaultLocationCode,HasSecondMonitor from TillSettings where TillNo='" & FixQuotes(Appinfo(4)) & "'")
                If rs.EOF = False Then
                    PrintTo = rs.Fields(0).Value
                    TillID = rs.Fields(1).Value
                    If TillID = 0 And HasResilience = True Then
                        DialogScreen("Please set Till ID in Till settings")
                        Me.Close()
                    End If
                    SalesPrinter = getStringValue(rs.Fields("Sales").Value, True)
                    A4SalesPrinter = getStringValue(rs.Fields("A4Sales").Value, True)
                    TimeRead = getDecimalValue(rs.Fields("TimeRead").Value)

                    ' The till's own DefaultLocationCode overrides the shop-floor location found
                    ' earlier, so this step has to come after that lookup.
                    If getStringValue(rs.Fields("DefaultLocationCode").Value, True) <> "" Then
                        ShopLocation = rs.Fields("DefaultLocationCode").Value
                    End If
                    HasSecondMonitor = GetBooleanValue(rs.Fields("HasSecondMonitor").Value)
                    If HasSecondMonitor Then
                        Try
                            ' The columns are added only once because the table keeps them if this
                            ' form loads again.
                            If dtSecondMonitorData.Columns.Count = 0 Then
                                dtSecondMonitorData.Columns.Add("Qty", GetType(Decimal))
                                dtSecondMonitorData.Columns.Add("Description", GetType(String))
                                dtSecondMonitorData.Columns.Add("Total", GetType(Decimal))
                            End If
                            Dim objX_SecondMonitor As New frmSecondMonitor()
                            Dim i As Integer = 1
                            ' Index 1 is the second screen. With only one screen attached, this
                            ' throws, the Catch shows the message with " Display" appended, and
                            ' loading carries on without the display.
                            Dim screen1 = Screen.AllScreens(i)
                            objX_SecondMonitor.StartPosition = FormStartPosition.Manual
                            objX_SecondMonitor.Location =
                                New System.Drawing.Point(Screen.AllScreens(i).Bounds.Location.X + 100, Screen.AllScreens(i).Bounds.Location.Y + 100)
                            objX_SecondMonitor.Show()
                        Catch
                            MsgBox(Err.Description & " Display")
                        End Try
                    End If

                End If
                rs.Close()

                ' If either check fails, all the layout and button setup below is skipped.
                If GetBranchCodeDefined() = False Then Exit Sub
                If GetVATPercentageDefined() = False Then Exit Sub

                Dim DTPriceOverride As DataTable = LoadDataTable("Select * from General_ReasonList where TableLinkedTo='PriceOverride' and Reason='Y'")
                If DTPriceOverride.Rows.Count > 0 Then
                    HasPriceOverride = True
                End If
                DTPriceOverride.Dispose()

                Dim DTPAYPOINT As DataTable = LoadDataTable("Select * from Product_master  where Central_Product_Code='22222222'")
                If DTPAYPOINT.Rows.Count > 0 Then
                    .cmdPayPoint.Text = getStringValue(DTPAYPOINT.Rows(0)("Product_Description"), True)
                End If
                DTPAYPOINT.Dispose()

                If HasGiftCardModule = "Yes" Then .chkIsGiftCard.Visible = True
                If HasPaymentOptionOnSalesScreen = "Yes" Then
                    PaymentscreenVisibility(True)
                    ' w is taken from the old width before the buttons shrink to two thirds. For
                    ' example, with width 90 and Left 500: w = 30, both widths become 60,
                    ' cmdItemsDown.Left becomes 530, and cmdItemsUp.Left becomes 470, so the two
                    ' stay side by side at the right.
                    Dim w As Integer = CInt(.cmdItemsDown.Width * (1 / 3))
                    .cmdItemsUp.Width = CInt(.cmdItemsUp.Width * (2 / 3))
                    .cmdItemsDown.Width = CInt(.cmdItemsDown.Width * (2 / 3))
                    .cmdItemsDown.Left = .cmdItemsDown.Left + w
                    .cmdItemsUp.Left = .cmdItemsDown.Left - .cmdItemsDown.Width
                Else
                    PaymentscreenVisibility(False)
                    .cmdShowPayment.Visible = False
                End If

                If OnlyTill Then
                    .lblBasicVrsion.Visible = True
                Else
                    .lblBasicVrsion.Visible = False
                End If
                .grpWeighingScale.SendToBack()

                If gHasWeight = "HasWeight" Then
                    .cmdWeightProduct.Visible = True
                Else
                    .cmdWeightProduct.Visible = False
                End If

                If HideWeightButtononSales = "Yes" Then .cmdWeightProduct.Visible = False

                If gHasScaleWeight = "HasScaleWeight" Then
                    .btnWeightProducts.Visible = True
                    startweighingscaleapp() 'Start the weighing scale application 
                    '  Start the weighing scale application 
                    .Timer2.Enabled = True
                Else
                    .grpWeighingScale.Visible = False
                    .btnWeightProducts.Visible = False
                    .Timer2.Enabled = False
                End If

                If gHasTables = True Then .cmbTables.Visible = True
                SOFTWAREVERSION = .Label2.Text


                If IsMultiCurrency = True Then
                    If gcmdpound5 <> "" Then
                        .cmdpound5.Text = gcmdpound5
                    Else
                        .cmdpound5.Text = "5"
                    End If
                    If gcmdpound10 <> "" Then
                        .cmd10.Text = gcmdpound10
                    Else
                        .cmd10.Text = "10"
                    End If
                    If gcmdpound20 <> "" Then
                        .cmd20.Text = gcmdpound20
                    Else
                        .cmd20.Text = "20"
                    End If
                    If gcmdpound50 <> "" Then
                        .cmd50.Text = gcmdpound50
                    Else
                        .cmd50.Text = "50"
                    End If

                End If

                If AfricanCurrency = "Yes" Then
                    ChangeControlfont(.grdSales, 8, True)
                    ChangeControlfont(.lblProductsTotal, 8, True)
                    ChangeControlfont(.lblProducts_LineDiscount, 8, True)
                    ChangeControlfont(.lblProducts_OverallDiscount, 8, True)
                    ChangeControlfont(.lblProductsNett, 8, True)

                    ' Grid columns are addressed by fixed index, so these widths depend on the
                    ' column order set up for grdSales.
                    .grdSales.Cols(3).Width = 175
                    .grdSales.Cols(6).Width = 100
                    .grdSales.Cols(9).Width = 110
                End If

                .cmdShowPayment.BackColor = Color.Green

                If ScreenResolution <> 1 Then
                    Dim ObjX_Resolution As New Resolution.SResolution
                    ObjX_Resolution.ScreenResoultion(Me, 591, 788, 0.7)
                    ObjX_Resolution.ScreenResoultion_USERCONTROL(.MiscCtrl1, 499, 407, 0.7)


                End If

                If ScreenResolutionheight <> 0 Then
                    ' The extra width and height are worked out before the form is resized,
                    ' because afterwards .Width already equals the target. For example, a setting
                    ' of 1280 on a 1024-wide form adds 256 to each panel below.
                    screenreswidth = CDec(ScreenResolutionwidth) - CDec(.Width)
                    screenresheight = CDec(ScreenResolutionheight) - CDec(.Height)

                    .Height = CInt(ScreenResolutionheight)
                    .Width = CInt(ScreenResolutionwidth)
                    .pnlCategory_1.Width = CInt(.pnlCategory_1.Width + screenreswidth)
                    .pnlCategory_2.Width = CInt(.pnlCategory_2.Width + screenreswidth)
                    ' The scroll arrows are moved to the new right edge of the first panel of each
                    ' pair.
                    .cmdCategoryUp.Left = .pnlCategory_1.Left + .pnlCategory_1.Width
                    .cmdCategoryDown.Left = .pnlCategory_1.Left + .pnlCategory_1.Width
                    .pnl_SubCategory1.Width = CInt(.pnl_SubCategory1.Width + screenreswidth)
                    .pnl_SubCategory2.Width = CInt(.pnl_SubCategory2.Width + screenreswidth)
                    .cmdSubCategorUp.Left = .pnl_SubCategory1.Left + .pnl_SubCategory1.Width
                    .cmdSubCategoryDown.Left = .pnl_SubCategory1.Left + .pnl_SubCategory1.Width
                    .pnl_Products1.Width = CInt(.pnl_Products1.Width + screenreswidth)
                    .pnl_Products2.Width = CInt(.pnl_Products2.Width + screenreswidth)
                    .Button8.Left = .pnl_Products1.Left + .pnl_Products1.Width
                    .Button7.Left = .pnl_Products1.Left + .pnl_Products1.Width
                    .Panel4.Width = CInt(.Panel4.Width + screenreswidth)

                    ' Both buttons are right-aligned against Panel4's new width, with
                    ' btnWeightProducts placed just left of cmdHotKeys.
                    .cmdHotKeys.Left = .Panel4.Width - .cmdHotKeys.Width
                    .btnWeightProducts.Left = .Panel4.Width - .cmdHotKeys.Width - .btnWeightProducts.Width


                End If

                Try
                    If SHOWMULTILANGUAGECTRLS = "Yes" Then
                        Dim drow() As DataRow
                        drow = DTMULTLANGCTRLS.Select("ScreenName='SALES'")
                        If drow.Length > 0 Then
                            AddMultiLang_Form(Me, drow)
                        End If
                    End If

                Catch

                End Try

                .chkSalesRefund.ForeColor = Color.White
                .cmbTypeOfCustomer.Items.Clear()
                .cmbTypeOfCustomer.Items.Add("None")

                FillCombo1(.cmbTypeOfCustomer, "Select Distinct(Customer_Type) from Customer_Types where Is_Deleted='N' and RegistrationRequired='N'")
                FillCombo1(.cmbTherapistLinkedToSales, "Select distinct Usr_FName + '-' + Usr_Code from User_Logins where Is_Deleted='N'and ExternalEmployee=0 and Usr_Code<>'0001' Order by Usr_FName + '-' + Usr_Code")
                .pnlPrinterStatus.BackColor = Me.BackColor

                .IntialiseNewOrder()

                If VATRELIEFOPTION = "Yes" Then
                    ' These reductions apply after any AfricanCurrency widths and make room for
                    ' column 21.
                    .grdSales.Cols(3).Width = .grdSales.Cols(3).Width - 45
                    .grdSales.Cols(6).Width = .grdSales.Cols(6).Width - 10
                    .grdSales.Cols(21).Width = 55
                    .grdSales.Cols(21).Visible = True
                End If

                If DisplayCurrencyin2decimals_Sales = "Yes" Then
                    .grdSales.Cols(6).Format = "0.00"
                    .grdSales.Cols(9).Format = "0.00"

                End If

                If ShowPayOutButton = False Then .cmdPayOut.Visible = False
                If Paypoint = False Then .cmdPayPoint.Visible = False Else .cmdPayPoint.Visible = True
                If PayZone = False Then .cmdPayzone.Visible = False Else .cmdPayzone.Visible = True

                If HideNonMiscVAT = "Yes" Then .cmdMiscNonVAT.Visible = False
                If HideMiscVAT = "Yes" Then .cmdMisc.Visible = False

                If ColorName = "Orange" Then
                    ' A missing image file throws to the outer Catch, which skips the rest of the
                    ' load.
                    .cmdCategoryUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_up_Red.png"))
                    .cmdSubCategorUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_up_Red.png"))
                    .Button8.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up_Red.png"))
                    .cmdItemsUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up_Red.png"))

                    .cmdCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down_Red.png"))
                    .cmdSubCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down_Red.png"))
                    .Button7.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down_Red.png"))
                    .cmdItemsDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down_Red.png"))

                Else
                    .cmdCategoryUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .cmdSubCategorUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .Button8.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .cmdItemsUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))


                    .cmdCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .cmdSubCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .Button7.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .cmdItemsDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))


                End If

                .lblUser.Text = gUserName
                .lblTillNo.Text = Appinfo(4)

                rs = Nothing

                Dim DTBUYY As DataTable = LoadDataTable("Select isNull(BuyXForY,0) from Branch_information")
                ' An empty Branch_information table makes Rows(0) throw into the outer Catch. With
                ' Option Strict Off, the isNull(...,0) value is compared with True.
                If DTBUYY.Rows(0)(0) = True Then
                    BuyXForY = True
                End If
                Dim RowIndex As Short
                ' Each flag below is set only to True here, never back to False, and a row can set
                ' more than one flag when its two codes differ.
                Dim DT_NonVATProductSettings As DataTable = LoadDataTable("Select isNull(Central_Product_Code,'') as Central_Product_Code,isNull(MainProductCode,'') as MainProductCode from Product_Master where Central_Product_Code in ('9999','0000','1111','22222222','33333333') OR MainProductCode in ('9999','0000','1111','22222222','33333333') and  Is_Deleted='N'")
                If DT_NonVATProductSettings.Rows.Count > 0 Then
                    For RowIndex = 0 To DT_NonVATProductSettings.Rows.Count - 1
                        If DT_NonVATProductSettings.Rows(RowIndex)("Central_Product_Code") = "9999" Or DT_NonVATProductSettings.Rows(RowIndex)("MainProductCode") = "9999" Then
                            MiscProductDefined = True
                        End If


                        If DT_NonVATProductSettings.Rows(RowIndex)("Central_Product_Code") = "0000" Or DT_NonVATProductSettings.Rows(RowIndex)("MainProductCode") = "0000" Then
                            NonMiscProductDefined = True
                        End If

                        If DT_NonVATProductSettings.Rows(RowIndex)("Central_Product_Code") = "1111" Or DT_NonVATProductSettings.Rows(RowIndex)("MainProductCode") = "1111" Then
                            PayoutProductDefined = True
                        End If

                        If DT_NonVATProductSettings.Rows(RowIndex)("Central_Product_Code") = "22222222" Or DT_NonVATProductSettings.Rows(RowIndex)("MainProductCode") = "22222222" Then
                            PaypointProductDefined = True
                        End If
                        If DT_NonVATProductSettings.Rows(RowIndex)("Central_Product_Code") = "33333333" Or DT_NonVATProductSettings.Rows(RowIndex)("MainProductCode") = "33333333" Then
                            PayzoneProductDefined = True
                        End If
                    Next
                End If
                DT_NonVATProductSettings.Dispose()
                .lblPopUpMessages.BackColor = Color.Red
                .lblPopUpMessages.ForeColor = Color.White
                ' Sizing the customer panel to match the weighing scale group lets the two share
                ' the same space.
                .grpCustomerDetails.Height = .grpWeighingScale.Height
                .lblWeightItemTotalPrice.BackColor = Color.FromArgb(64, 64, 64)
                .lblWeightItemTotalPrice.ForeColor = Color.White
                SetFormColors(Me)

                ' This calls the hot-key handler directly, with this form as sender and the load
                ' event's arguments.
                .cmdHotKeys_Click(Me, e)

                Try
                    If Not SalesGridImage Then
                        .grdSales.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", "salesbkg.png"))
                        .grdSales.BackgroundImageLayout = ImageLayout.Center
                    End If

                Catch ex As Exception

                End Try

                Try
                    ' These run after the colour-dependent block above, so the plain _Up/_Down
                    ' images are what the buttons end up showing. A missing file here is ignored,
                    ' unlike in the earlier block.
                    .cmdCategoryUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .cmdSubCategorUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .Button8.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .cmdItemsUp.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Up.png"))
                    .cmdCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .cmdSubCategoryDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .Button7.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))
                    .cmdItemsDown.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Images", ArrowsBackGround & "_Down.png"))

                Catch ex As Exception

                End Try
                If EXCHANGEONSALESSCREEN = "Yes" Then
                    .chkSalesRefund.Visible = True
                End If

                If TrainingMode = "Yes" Then .BackColor = Color.Red
                DesignButton(.cmdTakePayment, True)
                .MaximizeBox = False
                .MinimizeBox = False
                .ControlBox = False
                .KeyPreview = True
                .txtProductCode.Focus()

                Dim converter As New ColorConverter()
                ' An unrecognised colour name makes ConvertFromString throw into the outer Catch,
                ' which skips the rest of the setup below.
                Dim btnbackcolor As Color = CType(converter.ConvertFromString(strBtnbackcolor), Color)
                Dim btnForecolor As Color = CType(converter.ConvertFromString(strbtnForecolor), Color)
                .cmdCard.BackColor = btnbackcolor
                .cmdCard.ForeColor = btnForecolor
                .cmdCash.BackColor = btnbackcolor
                .cmdCash.ForeColor = btnForecolor
                .lblPopUpMessages.BackColor = Color.Red
                .lblPopUpMessages.ForeColor = Color.White
                .grpCustomerDetails.Height = .grpWeighingScale.Height
                .lblWeightItemTotalPrice.BackColor = Color.FromArgb(64, 64, 64)
                .lblWeightItemTotalPrice.ForeColor = Color.White
                .cmdTakePayment.ForeColor = Color.White
                .cmdTakePayment.BackColor = Color.Crimson
                PanelButtonsDescign(.pnlPayment)
                .pnlPayment.BackColor = Color.Transparent
                .Panel4.BackColor = Color.Transparent
                .Panel2.BackColor = Color.Transparent
                SetUserControl(.MiscCtrl1)
                ResizeColumnsWidth()
                .cmdUsers.Visible = False

                ' Focus is set again at the end because panels shown or brought to front since the
                ' earlier call can take it.
                .txtProductCode.Focus()
            End With
        Catch ex As Exception
            ' Nothing is shown to the user on failure; the message is only logged with this
            ' method's name.
            CaptureFailedLog(ex.Message, "frmSales_Load-frmSales_V1_EV")
        End Try

    End Sub
End Class
