Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frm_AccessReports
    Inherits System.Windows.Forms.Form

#Region "Print Labels"

    Private Sub PrintIndividualLabels(ByVal printerName As String, ByVal reportname As String)
        Dim dtTempLabels As DataTable = LoadDataTable("Select * from TempBarcodes")
        Dim TempLoop As Integer
        For TempLoop = 0 To dtTempLabels.Rows.Count - 1
            If cmb_Products_Labels.Text = "Bar Codes Label Dumbell" Then
                PrintReporttoPrinter("Select   (select currencysymbol from branch_information) as Unit,CONVERT(MONEY,PRICE1) AS Price1,*,CONVERT(MONEY,PRICE1) AS Price1,(select currencysymbol from branch_information) as Unit from TempBarCodes where TempID=" & dtTempLabels.Rows(TempLoop)("TempID"), reportname, printerName, 1, "")
            Else
                PrintReporttoPrinter("Select * from TempBarCodes where TempID=" & dtTempLabels.Rows(TempLoop)("TempID"), reportname, printerName, 1, "")
            End If

        Next
        dtTempLabels.Dispose()
    End Sub
#End Region

    Private Sub lstProductsMenu_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProductsMenu.SelectedValueChanged, lstProductsMenu.SelectedIndexChanged

        chk_Products_Exporttocsv.Visible = False
        pnl_Products_Email.Visible = True
        If dtPreviousemaillog IsNot Nothing Then
            Dim dv As DataView = dtPreviousemaillog.DefaultView
            dv.Sort = "ToEmailAddresss"
            dv.RowFilter = "reportname='" & lstProductsMenu.SelectedItem & "'"
            Dim dt As DataTable = dv.ToTable
            FillCombo_datatable(cmb_Products_EmailAddresses, dt)
        End If

        Select Case lstProductsMenu.SelectedItem
            Case "Categories List"
                grpProductSearchCriteria.Visible = False
                grpProductLabels.Visible = False
            Case "Brands List"
                grpProductSearchCriteria.Visible = False
                grpProductLabels.Visible = False
            Case "Products List", "Products List with Barcodes and Promotions", "Products List with Barcodes"

                Products_ClearSearch(grpProductSearchCriteria)
                Fill_Product_Defaults()
                grpProductSearchCriteria.Visible = True
                dtp_Products_FromDate.Visible = False
                dtp_Products_ToDate.Visible = False
                dtp_Products_FromDate_Caption.Visible = False
                dtp_Products_ToDate_Caption.Visible = False
                grpProductLabels.Visible = False

                If lstProductsMenu.SelectedItem = "Products List" And ProductReportsExporttocsv = "Yes" Then
                    chk_Products_Exporttocsv.Visible = True

                End If


            Case "Price List"
                Products_ClearSearch(grpProductSearchCriteria)
                Fill_Product_Defaults()
                grpProductSearchCriteria.Visible = True

                dtp_Products_FromDate.Visible = False
                dtp_Products_ToDate.Visible = False
                dtp_Products_FromDate_Caption.Visible = False
                dtp_Products_ToDate_Caption.Visible = False
                grpProductLabels.Visible = False
            Case "Sales Price List"
                Products_ClearSearch(grpProductSearchCriteria)
                Fill_Product_Defaults()
                grpProductSearchCriteria.Visible = True

                dtp_Products_FromDate.Visible = False
                dtp_Products_ToDate.Visible = False
                dtp_Products_FromDate_Caption.Visible = False
                dtp_Products_ToDate_Caption.Visible = False
                grpProductLabels.Visible = False
            Case "Changes Log"
                Products_ClearSearch(grpProductSearchCriteria)
                Fill_Product_Defaults()

                grpProductSearchCriteria.Visible = True
                dtp_Products_FromDate.Visible = True
                dtp_Products_ToDate.Visible = True
                dtp_Products_FromDate_Caption.Visible = True
                dtp_Products_ToDate_Caption.Visible = True
                grpProductLabels.Visible = False
            Case "Shelf Edge Tickets"
                pnl_Products_Email.Visible = False
                ResizeShelfEdgeGrid()
                dtpProductsFromDate.Value = Today.Date
                dtpProductsToDate.Value = Today.Date
                grpProductSearchCriteria.Visible = False
                grpProductLabels.Visible = True
                chk_Products_Labels.Checked = True
                grd_Products_Labels.Rows.Count = 1
                grd_Products_Labels.Rows.Count = 2
        End Select

        dtp_Products_FromDate.Checked = True
        dtp_Products_ToDate.Checked = True
    End Sub

    Private Sub ResizeShelfEdgeGrid()
        grd_Products_Labels.Cols(1).Width = grd_Products_Labels.Width * 0.12987
        grd_Products_Labels.Cols(2).Width = grd_Products_Labels.Width * 0.157
        grd_Products_Labels.Cols(3).Width = grd_Products_Labels.Width * 0.207
        grd_Products_Labels.Cols(4).Width = grd_Products_Labels.Width * 0.1558
        grd_Products_Labels.Cols(5).Width = grd_Products_Labels.Width * 0.064
        grd_Products_Labels.Cols(6).Width = grd_Products_Labels.Width * 0.064
    End Sub

    Private Sub cmd_Products_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Products_Clear.Click
        cmb_Products_EmailAddresses.Text = ""
        Select Case lstProductsMenu.SelectedItem

            Case "Price List"
                Products_ClearSearch(grpProductSearchCriteria)

            Case "Changes Log"
                Products_ClearSearch(grpProductSearchCriteria)

            Case "Shelf Edge Tickets"
                grd_Products_Labels.Rows.Count = 1
                grd_Products_Labels.Rows.Count = 2
                cmb_Products_Labels.SelectedIndex = -1
                lblTotalLabels.Text = 0


        End Select
    End Sub
    Private Sub Products_ClearSearch(ByVal Ctrl_Container As GroupBox)
        For Each ctl As Control In Ctrl_Container.Controls
            If TypeOf (ctl) Is TextBox Then
                ctl.Text = ""
            End If
            If TypeOf (ctl) Is ComboBox Then
                ctl.Text = ""
            End If
        Next
        dtp_Products_FromDate.Checked = True
        dtp_Products_ToDate.Checked = True
        dtp_Products_FromDate.Value = DateAdd(DateInterval.Month, -1, Today.Date)
        dtp_Products_ToDate.Value = Today.Date

    End Sub
    Private Sub Fill_Product_Defaults()
        cmb_Products_CategoryLevel1.Items.Clear()
        cmb_Products_CategoryLevel2.Items.Clear()
        cmb_Products_SubCategories.Items.Clear()
        cmb_Products_SupplierName.Items.Clear()

        FillCombo(cmb_Products_CategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' Order by Category_Name1")
        FillCombo(cmb_Products_SupplierName, "Select Distinct(Supplier_Name) from Supplier_Details where Is_Deleted='N' Order by Supplier_Name")

    End Sub

    Private Sub cmb_Products_CategoryLevel1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Products_CategoryLevel1.SelectedValueChanged
        cmb_Products_CategoryLevel2.Items.Clear()
        FillCombo(cmb_Products_CategoryLevel2, "Select Distinct(Category_Name2) from Product_Categories_Level2 where Is_Deleted='N' and Category_ID1=(Select Top 1 Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "') Order by Category_Name2")
        cmb_Products_SubCategories.Items.Clear()
        FillCombo(cmb_Products_SubCategories, "Select Distinct(Category_Name2) from SubCategories where Is_Deleted='N' and Category_ID1=(Select Top 1  Category_Id1 from Product_Categories_Level1 where IsProduct=1 and Is_Deleted='N' and Category_Name1='" & FixQuotes(cmb_Products_CategoryLevel1.Text) & "') Order by Category_Name2")
    End Sub

    Private Sub grd_Products_Labels_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd_Products_Labels.DoubleClick
        If grd_Products_Labels.ColSel = 2 Or grd_Products_Labels.ColSel = 3 Then
            Dim f As New frmProductSearch

            f.ShowDialog()
            If f.SearchStr <> "" Then
                FillGridFromRow("SELECT distinct(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Description," + _
                                "(Select Top 1 Physical_Qty from Product_Master where Product_Master.Central_Product_Code=ViewProductsLinktoPricing.Central_Product_Code) as Qty," + _
                                "isNull((Select Top 1 Supplier_Product_Code from Product_Supplier_BarCodes where Product_Supplier_BarCodes.CentralProductCode=Central_Product_Code and  (isNull(NumberOfItems,1)=1 or NumberOfItems=0)and Is_Deleted='N' and len(Supplier_Product_Code)>4),ViewProductsLinktoPricing.Central_Product_Code)  as BarCode " + _
                                "from ViewProductsLinktoPricing where Central_Product_Code in (" & f.SearchStr & ")", grd_Products_Labels.RowSel, grd_Products_Labels)
            End If

            If getStringValue(grd_Products_Labels.Item(grd_Products_Labels.RowSel, 0), True) <> "" Then
                For i As Integer = grd_Products_Labels.RowSel To grd_Products_Labels.Rows.Count - 1
                    If (cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 Was/Now") Then

                        If getStringValue(grd_Products_Labels.Item(i, 0), True) <> "" Then
                            getPromotionPrices(i, grd_Products_Labels.Item(i, 0), "Reduction")
                        End If
                    End If
                    If (cmb_Products_Labels.Text = "Bar Codes Label for Roll 55 * 36 MultiBuy") Or (cmb_Products_Labels.Text = "Bar Codes 21 Per Sheet Multi Price") Then

                        If getStringValue(grd_Products_Labels.Item(i, 0), True) <> "" Then
                            getPromotionPrices(i, grd_Products_Labels.Item(i, 0), "Family")
                        End If
                    End If
                Next
            End If
            If grd_Products_Labels.Rows.Count >= 2 And CStr(grd_Products_Labels(grd_Products_Labels.Rows.Count - 1, 2)) <> "" Then
                grd_Products_Labels.Rows.Add()
            End If
        End If
        If chk_Products_Labels.Checked Then UpdateShelfedgeqty()
        Fill_GridIndex(grd_Products_Labels)
        DisplayTotal()
    End Sub
    Private Sub DisplayTotal()
        lblTotalLabels.Text = 0
        Dim a As Integer
        Dim TotalLabels As Integer
        For a = 1 To grd_Products_Labels.Rows.Count - 1
            If Len(grd_Products_Labels.Item(a, 4)) > 0 Then TotalLabels = TotalLabels + grd_Products_Labels.Item(a, 4)
        Next
        lblTotalLabels.Text = TotalLabels

    End Sub
    Private Sub grd_Products_Labels_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd_Products_Labels.KeyUp

        Try
            If e.KeyValue = Keys.Delete Then
                If grd_Products_Labels.Row >= 1 Then
                    If grd_Products_Labels.Row <> grd_Products_Labels.Rows.Count Then
                        If Len(grd_Products_Labels.Item(grd_Products_Labels.Row, 0)) = 0 And grd_Products_Labels.Row + 1 = grd_Products_Labels.Rows.Count Then
                            Exit Sub
                        End If
                        If Len(grd_Products_Labels.Item(grd_Products_Labels.Row, 0)) = 0 Then
                        Else
                            grd_Products_Labels.RemoveItem(grd_Products_Labels.Row)
                        End If
                        Dim a As Integer
                        For a = grd_Products_Labels.Rows.Fixed To grd_Products_Labels.Rows.Count - 1
                            grd_Products_Labels.Item(a, 1) = a
                        Next
                    End If
                End If
            End If
            DisplayTotal()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try
    End Sub


    Private Sub cmd_Print_ServicesReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Print_ServicesReports.Click
        Using frmShowRpt As New frm_AccessDisplayReportGrid
        frmShowRpt.ShowTree = False
        Select Case lst_Services_Menu.SelectedItem
            Case "Service Categories"
                Try


                    frmShowRpt.ReportLabel = "Service Categories"
                    frmShowRpt.SqlString = "Select Category_Id1,'' as [Sr.No],Category_Name1 as [Category Name],[Description1] as Description from Product_Categories_Level1 Where Is_Deleted='N' and IsProduct=0 Order by Category_Name1"
                    frmShowRpt.ReportSql = "Select * from Product_Categories_Level1 Where Is_Deleted='N' and IsProduct=0  Order by Category_Name1"

                    frmShowRpt.ReportPath = "..\Reports\Products\crptCategoriesList_Level1.rpt"
                    frmShowRpt.ReportDisplay = "Services Categories List"
                    frmShowRpt.ZoomPercentage = 55
                    frmShowRpt.Paramater1 = "Service Categories"
                    frmShowRpt.ReportType = "DisplayReport"
                    frmShowRpt.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Services Categories List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try

            Case "Services List"
                Try
                    frmShowRpt.ReportLabel = "Services List"
                    frmShowRpt.SqlString = "Select Service_Code as [Service Code]," & _
                                            "'' as [Sr.No]," & _
                                            "ServiceName as [Service Name]," & _
                                            "ServiceDescription as Description," & _
                                             "NumberOfServices," & _
                                            "Price " & _
                                            "from View_Services_Pricing Order by ServiceName,ServiceDescription"
                    frmShowRpt.ReportSql = "Select * from View_Services_Pricing Order by ServiceName,ServiceDescription"

                    frmShowRpt.ReportPath = "..\Reports\Services\crptServicesList.rpt"
                    frmShowRpt.ReportDisplay = "Services List"
                    frmShowRpt.ZoomPercentage = 55
                    frmShowRpt.Paramater1 = ""
                    frmShowRpt.ReportType = "DisplayReport"
                    frmShowRpt.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Services List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Rooms List"
                Try
                    frmShowRpt.ReportLabel = "Rooms List"
                    frmShowRpt.SqlString = "Select RoomID as [RoomID]," & _
                                            "'' as [Sr.No]," & _
                                            "Room_Name as [Room Name],Room_Description as Description " & _
                                            "from Service_Rooms Order by Room_Name"
                    frmShowRpt.ReportSql = "Select * from Service_Rooms Order by Room_Name"

                    frmShowRpt.ReportPath = "..\Reports\Services\crptRoomsList.rpt"
                    frmShowRpt.ReportDisplay = "Rooms List"
                    frmShowRpt.ZoomPercentage = 55
                    frmShowRpt.Paramater1 = ""
                    frmShowRpt.ReportType = "DisplayReport"
                    frmShowRpt.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Services List " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Services Bar Codes"
                Try

                    DisplayReport("Select * from View_Services_Pricing", "..\Reports\Services\crptServiceBarCodes.rpt", False, 60, "Services Bar Codes ")

                Catch ex As Exception
                    MsgBox("Error in Services Bar Codes " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try

            Case "Services Rooms Link"
                Try
                    Dim frm As New frmServices_Rooms_Linking
                    frm.CallingForm = "Reports"
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Services Bar Codes " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try
            Case "Services Employees Link"
                Try
                    Dim frm As New frmServices_Employees_Linking
                    frm.CallingForm = "Reports"
                    frm.StartPosition = FormStartPosition.CenterScreen
                    frm.ShowDialog()
                Catch ex As Exception
                    MsgBox("Error in Services Bar Codes " & ex.Message, MsgBoxStyle.Information, AppTitle)
                End Try

        End Select
        End Using
    End Sub

End Class
