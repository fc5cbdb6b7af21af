' Adds or modifies one service: its row in Services_Master, its quantity prices in
' Services_Pricing and, for a mixed course, its component services in Services_MixedServices. Load
' fills the combos and time slots, then either clears the form for "Add" or copies the saved
' record into the controls and two FlexGrids for "Modify". Save validates, then writes the master
' row, the prices and the mixed rows in that order. In each grid, column 0 holds the database ID
' and an "M" flag is set after an edit; together these decide whether a row is inserted or
' updated. Deletes only set Is_Deleted to 'Y'. In Modify, each changed value is logged to
' Log_Master and Log_Detail, and lMaxLogId ties the detail rows to one master row.
Imports C1.Win.C1FlexGrid
Public Class frmServices_Individual
    ''' <summary>
    ''' Read by Load and Save. Only "Add" and "Modify" do anything; any other value leaves the form
    ''' without records loaded and makes Save do nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Service code that FillRecord loads and that its price and mixed-service queries filter on in
    ''' Modify mode.
    ''' </summary>
    Public SelectedService As String
    ''' <summary>
    ''' Shared recordset reused in turn by FillRecord, AddNewRecord and UpdateRecord. On their
    ''' normal paths each closes it before the next one opens it.
    ''' </summary>
    Dim rsService As New ADODB.Recordset
    ''' <summary>
    ''' Log_Master ID of the current change set. GetMaxLogID sets it, CheckandUpdateLogFile reads it
    ''' and then resets it to zero; zero means no master log row has been written yet.
    ''' </summary>
    Dim lMaxLogId As Decimal
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dim iCount As Integer
        Dim rs As New ADODB.Recordset
        ' With Mixed ticked, closing is blocked unless at least two non-deleted mixed rows for
        ' this code are already saved. It counts database rows, not grid rows, so one saved
        ' component (count 1) keeps the form open.
        If chkMixedTreatments.Checked = True Then
            rs = FetchRs("Select count(Service_Code) from Services_MixedServices where Is_Deleted='N' and  Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
            If rs.Fields(0).Value < 2 Then
                MsgBox("Minimum 2 services has to be defined in Mixed services", MsgBoxStyle.Information, AppTitle)
                rs.Close()
                Exit Sub
            End If
            rs.Close()
        End If
        Me.Close()
    End Sub

    Private Sub frmServices_Individual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no branch code defined, the form stays empty: no combos, no time slots and no
        ' record are loaded.
        If GetBranchCodeDefined() = True Then
        Else
            Exit Sub
        End If
        ' Only non-product categories (ISProduct=0) are listed. This matches the IsProduct=0
        ' filter used when the chosen name is turned back into Category_Id1 on save.
        FillCombo1(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N' and ISProduct=0")
        FillCombo1(cmbVATPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
        Dim rsBranch As New ADODB.Recordset
        rsBranch = FetchRs("Select MinimumAppointment from Branch_information")
        If Not rsBranch.EOF Then
            Dim MinApp As Decimal
            MinApp = rsBranch.Fields(0).Value
            ' The number of slots is the count of minimum-appointment steps in nine hours. For
            ' MinApp = 15: (60 / 15) * 9 = 36 slots.
            Dim TotalTimes As Integer = (60 / MinApp) * 9 '9 Hours 
            Dim Totmin As Decimal
            Dim i As Short
            Dim str As String
            ' Totmin grows by MinApp before each entry, so the list starts at one step, not at
            ' zero. With 15 it gives 00:15, 00:30 and so on up to 09:00, because the 36th entry is
            ' 540 minutes, which is 9 hours and 0 minutes.
            Do While i < TotalTimes
                str = ""
                Totmin = Totmin + MinApp
                str = Format(Math.Floor(Totmin / 60), "00") & ":" & Format(Totmin Mod 60, "00")
                cmbServiceTime.Items.Add(str)
                i = i + 1
            Loop
        Else
            ' Without a Branch_information row the method exits before the Mode check, so a Modify
            ' form would open without its record.
            MsgBox("Please set the Minimum Appointment time in Company Information screen", MsgBoxStyle.Information, AppTitle)
            rsBranch.Close()
            Exit Sub
        End If
        rsBranch.Close()
        If Mode = "Add" Then
            intialiseAdd()
        ElseIf Mode = "Modify" Then
            FillRecord()
            txtServiceCode.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Copies one Services_Master row into the controls and fills both grids. Each control's Tag
    ''' gets the old value appended after its existing text, so CheckandUpdateLogFile can later
    ''' split the Tag and compare old with new.
    ''' </summary>
    Private Sub FillRecord()
        rsService.Open("Select * from Services_Master where Service_Code='" & FixQuotes(SelectedService) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        txtServiceCode.Text = rsService.Fields("Service_Code").Value
        txtName.Text = rsService.Fields("ServiceName").Value : txtName.Tag = txtName.Tag & rsService.Fields("ServiceName").Value
        txtDescription.Text = rsService.Fields("ServiceDescription").Value : txtDescription.Tag = txtDescription.Tag & rsService.Fields("ServiceDescription").Value
        Dim rs As New ADODB.Recordset
        Dim str As String
        ' The master row stores only the category ID, so the name shown in the combo is looked up
        ' from Product_Categories_Level1. If there is no match, the combo and its Tag stay
        ' unchanged.
        str = "Select Category_Name1 from Product_Categories_Level1 where Is_Deleted='N' and Category_Id1='" & FixQuotes(rsService.Fields("Category_Id1").Value) & "' and IsProduct=0"
        rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            cmbCategoryLevel1.Text = rs.Fields(0).Value : cmbCategoryLevel1.Tag = cmbCategoryLevel1.Tag & rs.Fields("Category_Name1").Value
        End If
        rs.Close()
        chkMixedTreatments.Checked = IIf(rsService.Fields("MixedCourseYesNo").Value = True, True, False) : chkMixedTreatments.Tag = chkMixedTreatments.Tag & IIf(rsService.Fields("MixedCourseYesNo").Value = True, "True", "False")
        cmbVATPercentage.Text = rsService.Fields("Vat_Percentage").Value : cmbVATPercentage.Tag = cmbVATPercentage.Tag & rsService.Fields("Vat_Percentage").Value
        cmbServiceTime.Text = rsService.Fields("ServiceTime").Value : cmbServiceTime.Tag = cmbServiceTime.Tag & rsService.Fields("ServiceTime").Value
        ' The master recordset is closed here because every value it supplies has been copied into
        ' controls and Tags.
        rsService.Close()
        IntialisePriceGrid()
        ' The empty SrNo and ComparisonValue columns make the query's columns line up with the
        ' grid: 0 ID, 1 serial number, 2 quantity, 3 price, 4 edit flag.
        str = "SELECT  Service_PriceID, '' AS SrNo, NumberOfServices, Price,'' as ComparisonValue FROM  Services_Pricing WHERE  Is_Deleted = 'N' and Service_Code='" & FixQuotes(SelectedService) & "'"
        FillGrid(str, grdProductPricing, True, False)
        ' A blank row is added after the saved prices so the user always has an entry row. The
        ' loop then renumbers column 1 with the row index, so the first data row shows 1.
        grdProductPricing.Rows.Add()
        Dim i As Integer
        For i = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
            grdProductPricing(i, 1) = i
        Next
        IntialiseMixedServicesGrid()
        If chkMixedTreatments.Checked = True Then
            ' Mixed grid columns: 0 detail ID, 1 serial number, 2 component code, 3 component name
            ' (from a subquery), 4 count, 5 commission percentage, 6 edit flag. The self row that
            ' SaveMixedProducts writes for non-mixed services is only loaded when the box is
            ' ticked.
            str = "SELECT  Service_DtlID, '' AS SrNo, IndividualService_Code, (Select ServiceName from Services_Master where Service_Code=Services_MixedServices.IndividualService_Code) as ServiceName,NumberOfServices,CommissionPercentage,'' as ComparisonValue FROM  Services_MixedServices WHERE  Is_Deleted = 'N' and Service_Code='" & FixQuotes(SelectedService) & "'"
            FillGrid(str, grdMixedServices, True, False)
            grdMixedServices.Rows.Add()
            For i = grdMixedServices.Rows.Fixed To grdMixedServices.Rows.Count - 1
                grdMixedServices(i, 1) = i
            Next
        End If
    End Sub

    ''' <summary>
    ''' Prepares an empty form for a new service: it clears every TextBox inside GroupBox1 and
    ''' resets both grids to one blank row.
    ''' </summary>
    Private Sub intialiseAdd()
        Dim ctrl As Control
        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
        Next
        txtServiceCode.Focus()
        IntialiseMixedServicesGrid()
        IntialisePriceGrid()
    End Sub
    ''' <summary>
    ''' Sets the grid to a header row plus one blank data row, with a read-only, centred
    ''' serial-number column. The other columns keep whatever layout they already have.
    ''' </summary>
    Private Sub IntialiseMixedServicesGrid()
        grdMixedServices.Rows.Count = 2
        grdMixedServices.Cols(1).Caption = "Sr.No."
        grdMixedServices.Cols(1).Width = 40
        grdMixedServices.Cols(1).AllowEditing = False
        grdMixedServices.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        Dim i As Integer
        For i = grdMixedServices.Rows.Fixed To grdMixedServices.Rows.Count - 1
            grdMixedServices(i, 1) = i
        Next
    End Sub
    ''' <summary>
    ''' Same reset as IntialiseMixedServicesGrid, applied to the price grid.
    ''' </summary>
    Private Sub IntialisePriceGrid()
        grdProductPricing.Rows.Count = 2
        grdProductPricing.Cols(1).Caption = "Sr.No."
        grdProductPricing.Cols(1).Width = 40
        grdProductPricing.Cols(1).AllowEditing = False
        grdProductPricing.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        Dim i As Integer
        For i = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
            grdProductPricing(i, 1) = i
        Next
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Both modes validate first; the save routines run only when ValidateForm returns True.
        If Mode = "Add" Then
            If ValidateForm() = True Then
                AddNewRecord()
            End If
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then
                UpdateRecord()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checks run one after another, and the first failure ends validation: either by Exit Function
    ''' or because later checks sit in Else branches. The service code is checked first, then the
    ''' name, category, VAT, time, the price rows and finally the mixed rows.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim CommissionTotal As Decimal
        ValidateForm = True
        If Vldn_CheckNotNull(txtServiceCode, "Service Code") = False Then
            txtServiceCode.Focus()
            ValidateForm = False
            Exit Function
        Else
            If Vldn_JnkData("Name", "Service Code", txtServiceCode.Text, txtServiceCode) = False Then
                txtServiceCode.Focus()
                ValidateForm = False
                Exit Function
            Else
                Dim rs As New ADODB.Recordset
                ' A service code must not match any non-deleted product's Central_Product_Code, so
                ' products and services never share a code.
                rs = FetchRs("Select Central_Product_Code,Product_Description from Product_Master where Central_Product_Code='" & FixQuotes(txtServiceCode.Text) & "' and Is_Deleted='N'")
                If Not rs.EOF Then
                    MsgBox("Cannot have this Serivce Code,as it has been already defined for " & rs.Fields("Product_Description").Value & " Service ", MsgBoxStyle.Information, AppTitle)
                    txtServiceCode.Focus()
                    ValidateForm = False
                    Exit Function
                End If
                rs.Close()
            End If
        End If
        If Vldn_CheckNotNull(txtName, "Service Name") = False Then
            ValidateForm = False
        Else
            If Vldn_JnkData("Name", "Service Name", txtName.Text, txtName) = False Then
                ValidateForm = False
            Else
                If Vldn_CheckNotNull(cmbCategoryLevel1, "Category Level1") = False Then
                    ValidateForm = False
                Else
                    If Vldn_CheckNotNull(cmbVATPercentage, "Vat Percentage") = False Then
                        ValidateForm = False
                    Else
                        ' Service Time is required only for a non-mixed service.
                        If chkMixedTreatments.Checked = False Then
                            If Vldn_CheckNotNull(cmbServiceTime, "Service Time") = False Then
                                ValidateForm = False
                                Exit Function
                            End If
                        End If

                        ' Rows.Count below 3 means a header plus a single data row. If that row
                        ' has no quantity in column 2, no price has been entered at all.
                        If grdProductPricing.Rows.Count < 3 And Len(grdProductPricing(1, 2)) = 0 Then
                            MsgBox("Please enter atleast one Selling Price ", MsgBoxStyle.Information, AppTitle)
                            ValidateForm = False
                            Exit Function
                        End If
                        Dim i, j As Integer
                        ' Every price row needs both a quantity and a price; a row with only one
                        ' of them is rejected, and the grid is moved to the missing cell.
                        For i = 1 To grdProductPricing.Rows.Count - 1
                            If Len(Trim(grdProductPricing(i, 2))) > 0 Then
                                If Len(Trim(grdProductPricing(i, 3))) = 0 Then
                                    MsgBox("Please enter the Price against Quantity", MsgBoxStyle.Information, AppTitle)
                                    grdProductPricing.Row = i : grdProductPricing.ColSel = 3
                                    ValidateForm = False
                                    Exit Function
                                End If
                            End If
                            If Len(Trim(grdProductPricing(i, 3))) > 0 Then
                                If Len(Trim(grdProductPricing(i, 2))) = 0 Then
                                    MsgBox("Please enter the Quantity against Price", MsgBoxStyle.Information, AppTitle)
                                    grdProductPricing.Row = i : grdProductPricing.ColSel = 2
                                    ValidateForm = False
                                    Exit Function
                                End If
                            End If
                            ' Each quantity is compared with every other row's quantity. For
                            ' quantities 1, 5, 1, the pass with i = 1 finds a match at j = 3, and
                            ' row 3 is the one highlighted.
                            For j = 1 To grdProductPricing.Rows.Count - 1
                                If i = j Then
                                Else
                                    If grdProductPricing(i, 2) = grdProductPricing(j, 2) Then
                                        MsgBox("Same Quantity is repeating more than once", MsgBoxStyle.Information, AppTitle)
                                        grdProductPricing.Row = j : grdProductPricing.ColSel = 2
                                        ValidateForm = False
                                        Exit Function
                                    End If
                                End If
                            Next
                        Next
                        If chkMixedTreatments.Checked = True Then
                            ' Rows.Count = 2 leaves room for only one component, so there cannot
                            ' be the two that a mixed course needs.
                            If grdMixedServices.Rows.Count = 2 Then
                                MsgBox("Minimum 2 services has to be defined in Mixed services", MsgBoxStyle.Information, AppTitle)
                                ValidateForm = False
                                Exit Function
                            End If
                            If grdMixedServices(2, 1) Is DBNull.Value Or Len(grdMixedServices(2, 1)) = 0 Then
                                MsgBox("Minimum 2 services has to be defined in Mixed services", MsgBoxStyle.Information, AppTitle)
                                ValidateForm = False
                                Exit Function
                            End If
                            'Checking for Null values
                            For j = 1 To grdMixedServices.Rows.Count - 1
                                ' A row with a count in column 4 but no component code in column 2
                                ' is rejected.
                                If Len(Trim(grdMixedServices(j, 4))) > 0 Then
                                    If Len(Trim(grdMixedServices(j, 2))) = 0 Then
                                        MsgBox("Please select the Service against the Number of Services", MsgBoxStyle.Information, AppTitle)
                                        grdMixedServices.Row = j : grdMixedServices.ColSel = 2
                                        ValidateForm = False
                                        Exit Function
                                    End If
                                End If
                            Next
                            ' CommissionTotal holds the sum of the column 5 percentages. The total may be
                            ' below 100 but not above it, so 60 + 50 = 110 is rejected.
                            For j = 1 To grdMixedServices.Rows.Count - 1
                                If Len(grdMixedServices(j, 5)) > 0 Then
                                    CommissionTotal = CommissionTotal + grdMixedServices(j, 5)
                                End If
                            Next
                            If CommissionTotal > 100 Then
                                MsgBox("Cannot have Service Percentage greater than 100", MsgBoxStyle.Information, AppTitle)
                                ValidateForm = False
                                Exit Function
                            End If
                            ' The first two data rows must each have a component code and name.
                            ' This confirms at least two real components, not just two grid rows.
                            For j = 1 To 2
                                If Len(grdMixedServices(j, 2)) = 0 Or Len(grdMixedServices(j, 3)) = 0 Then
                                    MsgBox("Minimum 2 services has to be defined in Mixed services", MsgBoxStyle.Information, AppTitle)
                                    ValidateForm = False
                                    Exit Function
                                End If
                            Next
                            ' A mixed service may have only one price row. A quantity in the
                            ' second data row is treated as multi pricing and rejected.
                            If grdProductPricing.Rows.Count > 2 Then
                                If Len(grdProductPricing(2, 2)) > 0 Then
                                    MsgBox("Mixed Services cannot have multi pricing", MsgBoxStyle.Information, AppTitle)
                                    ValidateForm = False
                                    Exit Function
                                Else
                                End If
                            Else
                            End If
                        Else
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Inserts a new service. The master row is written first, then prices, then mixed rows. If a
    ''' later step fails, the rows already written for this code are deleted again, so a half-saved
    ''' service does not stay behind.
    ''' </summary>
    Private Sub AddNewRecord()
        Try
            ' The code check has no Is_Deleted filter, so a code used by a deleted service cannot
            ' be reused. The name check below ignores deleted rows.
            rsService = Conn.Execute("Select Service_Code from Services_Master where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
            If Not rsService.EOF Then
                MsgBox("Service Code already Exists,Please enter different Service Code", MsgBoxStyle.Information, AppTitle)
                rsService.Close()
                Exit Sub
            End If
            rsService.Close()
            rsService = Conn.Execute("Select ServiceName,Service_Code  from Services_Master where ServiceName='" & FixQuotes(txtName.Text) & "' and Is_Deleted='N'")
            If Not rsService.EOF Then
                MsgBox("Service Name already Exists for Service " & rsService.Fields("Service_Code").Value & ",Please enter different Service Name", MsgBoxStyle.Information, AppTitle)
                rsService.Close()
                Exit Sub
            End If
            rsService.Close()
            rsService.Open("Select * from Services_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsService.AddNew()
            rsService.Fields("Service_Code").Value = txtServiceCode.Text
            rsService.Fields("ServiceName").Value = txtName.Text
            rsService.Fields("ServiceDescription").Value = txtDescription.Text
            Dim rs As New ADODB.Recordset
            Dim str As String
            str = "Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=0"
            rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' If the category name matches no non-product category, Category_Id1 is left unset on
            ' the new row.
            If Not rs.EOF Then
                rsService.Fields("Category_Id1").Value = rs.Fields(0).Value
            End If
            rs.Close()
            rsService.Fields("MixedCourseYesNo").Value = IIf(chkMixedTreatments.Checked = True, 1, 0)
            rsService.Fields("Vat_Percentage").Value = CDec(cmbVATPercentage.Text)
            rsService.Fields("ServiceTime").Value = cmbServiceTime.Text
            rsService.Fields("CreatedBy").Value = gUserID
            rsService.Fields("CreatedDateTime").Value = Now()
            rsService.Fields("ModifiedBy").Value = gUserID
            rsService.Fields("ModifiedDateTime").Value = Now()
            rsService.Fields("Br_Code").Value = gBranchCode
            rsService.Update()
            rsService.Close()
            ' A price failure removes only the master row. SaveQtyPrices has already shown its
            ' error message.
            If SaveQtyPrices() = False Then
                Conn.Execute("Delete from Services_Master where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                Exit Sub
            End If
            ' A mixed-row failure also removes any prices and mixed rows written so far, then the
            ' master row.
            If SaveMixedProducts() = False Then
                Conn.Execute("Delete from Services_Pricing where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                Conn.Execute("Delete from Services_MixedServices where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                Conn.Execute("Delete from Services_Master where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                Exit Sub
            End If
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Services_MixedServices rows and returns False after showing an error. A non-mixed
    ''' service gets one self row: the component is the service itself, with count 1 and 100%
    ''' commission. A mixed service gets one row per component in the grid.
    ''' </summary>
    Private Function SaveMixedProducts() As Boolean
        Try
            SaveMixedProducts = True
            Dim i As Integer
            Dim rs As New ADODB.Recordset
            If chkMixedTreatments.Checked = False Then
                'Inserting a new row for the service for which individual service is done
                rs.Open("Select * from Services_MixedServices where Service_Code='" & FixQuotes(txtServiceCode.Text) & "' and IndividualService_Code='" & FixQuotes(txtServiceCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF = True Then
                    rs.AddNew()
                    rs.Fields("Service_DtlID").Value = CDec(GetMaxID("Services_MixedServices"))
                End If
                rs.Fields("Service_Code").Value = txtServiceCode.Text
                rs.Fields("IndividualService_Code").Value = txtServiceCode.Text
                rs.Fields("NumberOfServices").Value = 1
                rs.Fields("CommissionPercentage").Value = 100
                rs.Fields("CreatedBy").Value = gUserID
                rs.Fields("CreatedDateTime").Value = Now()
                rs.Fields("ModifiedBy").Value = gUserID
                rs.Fields("ModifiedDateTime").Value = Now()
                rs.Fields("Is_Deleted").Value = "N"

                rs.Fields("Br_Code").Value = gBranchCode
                rs.Update()
                rs.Close()
            End If
            If chkMixedTreatments.Checked = False Then
                Exit Function
            End If
            ' For a mixed course the self row is soft-deleted, so only the grid components remain
            ' active.
            Conn.Execute("Update Services_MixedServices set Is_Deleted='Y' where IndividualService_Code='" & FixQuotes(txtServiceCode.Text) & "' and Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
            For i = 1 To grdMixedServices.Rows.Count - 1
                ' A row with a component code but no ID has never been saved and is inserted. A
                ' row with an ID is updated only if AfterEdit flagged it "M" in column 6.
                ' Unflagged saved rows are left as they are.
                If Len(grdMixedServices(i, 2)) > 0 And Len(grdMixedServices(i, 0)) = 0 Then 'It is new Record
                    rs.Open("Select * from Services_MixedServices", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("Service_DtlID").Value = CDec(GetMaxID("Services_MixedServices"))
                    rs.Fields("Service_Code").Value = txtServiceCode.Text
                    rs.Fields("IndividualService_Code").Value = grdMixedServices(i, 2)
                    ' NumberOfServices is always saved as 1; the count in grid column 4 is not
                    ' written.
                    rs.Fields("NumberOfServices").Value = 1
                    rs.Fields("CommissionPercentage").Value = Format(grdMixedServices(i, 5), "0.00")
                    rs.Fields("CreatedBy").Value = gUserID
                    rs.Fields("CreatedDateTime").Value = Now()
                    rs.Fields("Is_Deleted").Value = "N"
                    rs.Fields("ModifiedBy").Value = gUserID
                    rs.Fields("ModifiedDateTime").Value = Now()
                    rs.Fields("Br_Code").Value = gBranchCode
                    rs.Update()
                    rs.Close()
                ElseIf Len(grdMixedServices(i, 0)) > 0 And grdMixedServices(i, 6) = "M" Then
                    rs.Open("Select * from Services_MixedServices where Service_DtlID=" & grdMixedServices(i, 0) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("Service_Code").Value = txtServiceCode.Text
                    rs.Fields("IndividualService_Code").Value = grdMixedServices(i, 2)
                    rs.Fields("NumberOfServices").Value = 1
                    rs.Fields("CommissionPercentage").Value = Format(grdMixedServices(i, 5), "0.00")
                    rs.Fields("Is_Deleted").Value = "N"
                    rs.Fields("ModifiedBy").Value = gUserID
                    rs.Fields("ModifiedDateTime").Value = Now()
                    rs.Update()
                    rs.Close()
                End If
            Next
        Catch ex As Exception
            ' Any failure shows the error and returns False, and the callers just stop.
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
            SaveMixedProducts = False
        End Try
    End Function
    ''' <summary>
    ''' Saves the price grid in the same way as the mixed grid: new rows (quantity but no ID) are
    ''' inserted, and saved rows flagged "M" in column 4 are updated. Any exception shows a message
    ''' and returns False.
    ''' </summary>
    Private Function SaveQtyPrices() As Boolean
        Try
            SaveQtyPrices = True
            Dim rs As New ADODB.Recordset
            Dim i As Integer
            For i = 1 To grdProductPricing.Rows.Count - 1
                If Len(grdProductPricing(i, 2)) > 0 And Len(grdProductPricing(i, 0)) = 0 Then 'It is new Record
                    rs.Open("Select * from Services_Pricing", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.AddNew()
                    rs.Fields("Service_PriceID").Value = CDec(GetMaxID("Services_Pricing"))

                    rs.Fields("Service_Code").Value = txtServiceCode.Text
                    rs.Fields("NumberOfServices").Value = grdProductPricing(i, 2)
                    rs.Fields("Price").Value = Format(grdProductPricing(i, 3), "0.00")
                    ' The barcode is "SERVICE" followed by a four-digit number; a number of 7
                    ' gives "SERVICE0007".
                    rs.Fields("Service_BarCode").Value = "SERVICE" & Format(GetMaxID("ServiceBarCode"), "0000")
                    rs.Fields("CreatedBy").Value = gUserID
                    rs.Fields("CreatedDateTime").Value = Now()
                    rs.Fields("ModifiedBy").Value = gUserID
                    rs.Fields("ModifiedDateTime").Value = Now()
                    rs.Fields("Br_Code").Value = gBranchCode
                    rs.Update()
                    rs.Close()
                ElseIf Len(grdProductPricing(i, 0)) > 0 And grdProductPricing(i, 4) = "M" Then 'Record has been modified ,At Least qty price
                    rs.Open("Select * from Services_Pricing where Service_PriceID=" & grdProductPricing(i, 0) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Fields("Service_Code").Value = txtServiceCode.Text
                    rs.Fields("NumberOfServices").Value = grdProductPricing(i, 2)
                    rs.Fields("Price").Value = Format(grdProductPricing(i, 3), "0.00")
                    rs.Fields("ModifiedBy").Value = gUserID
                    rs.Fields("ModifiedDateTime").Value = Now()
                    rs.Fields("Br_Code").Value = gBranchCode
                    rs.Update()
                    rs.Close()
                End If
            Next
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            SaveQtyPrices = False
        End Try
    End Function

    ''' <summary>
    ''' Saves changes to an existing service. Validation of the name against other services comes
    ''' first, then the change log, then the master row, prices and mixed rows. There is no
    ''' rollback; a failed price or mixed save simply stops before the success message.
    ''' </summary>
    Private Sub UpdateRecord()
        Try

            ' The current code is excluded, so keeping the service's own name is not treated as a
            ' duplicate.
            rsService = Conn.Execute("Select ServiceName,Service_Code  from Services_Master where ServiceName='" & FixQuotes(txtName.Text) & "' and Is_Deleted='N' and Service_Code<>'" & FixQuotes(txtServiceCode.Text) & "'")
            If Not rsService.EOF Then
                MsgBox("Service Name already Exists for Service " & rsService.Fields("Service_Code").Value & ",Please enter different Service Name", MsgBoxStyle.Information, AppTitle)
                rsService.Close()
                Exit Sub
            End If
            rsService.Close()
            ' The log must be written before anything is saved. It compares grid values with the
            ' database rows, and the comparison only finds changes while those rows still hold
            ' their old values.
            CheckandUpdateLogFile()
            rsService.Open("Select * from Services_Master where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsService.Fields("Service_Code").Value = txtServiceCode.Text
            rsService.Fields("ServiceName").Value = txtName.Text
            rsService.Fields("ServiceDescription").Value = txtDescription.Text
            Dim rs As New ADODB.Recordset
            Dim str As String
            str = "Select Category_Id1 from Product_Categories_Level1 where Is_Deleted='N' and Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "' and IsProduct=0"
            rs.Open(str, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rs.EOF Then
                rsService.Fields("Category_Id1").Value = rs.Fields(0).Value
            End If
            rs.Close()
            rsService.Fields("MixedCourseYesNo").Value = IIf(chkMixedTreatments.Checked = True, 1, 0)
            rsService.Fields("Vat_Percentage").Value = CDec(cmbVATPercentage.Text)
            rsService.Fields("ServiceTime").Value = cmbServiceTime.Text
            rsService.Fields("ModifiedBy").Value = gUserID
            rsService.Fields("ModifiedDateTime").Value = Now()
            rsService.Fields("Br_Code").Value = gBranchCode
            rsService.Update()
            rsService.Close()
            If SaveQtyPrices() = False Then
                Exit Sub
            End If
            If SaveMixedProducts() = False Then
                Exit Sub
            End If
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub chkMixedTreatments_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMixedTreatments.CheckedChanged
        ' Ticking only shows the mixed-services group. Unticking a service that has saved mixed
        ' rows needs confirmation, because it changes the database straight away.
        If chkMixedTreatments.Checked = True Then
            grpMixedServices.Visible = True
        Else
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select Service_Code from Services_MixedServices where Service_Code='" & FixQuotes(txtServiceCode.Text) & "' AND IS_Deleted='N'")
            If Not rs.EOF Then
                If MsgBox("Are you sure you want to delete the Mixed Courses,as you are unchecking the Mixed Courses", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                    ' Unticking soft-deletes every mixed row of this code at once, including the
                    ' self row, clears the master's mixed flag and writes the self row again.
                    Conn.Execute("Update Services_MixedServices set Is_Deleted='Y',ModifiedBy='" & gUserID & "',ModifiedDateTime=getdate() where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                    Conn.Execute("Update Services_Master set MixedCourseYesNo=0,ModifiedBy='" & gUserID & "',ModifiedDateTime=getdate() where Service_Code='" & FixQuotes(txtServiceCode.Text) & "'")
                    ' The box is already unchecked at this point, so SaveMixedProducts takes its
                    ' non-mixed path and writes the self row again.
                    SaveMixedProducts()
                    UpdateLogMaster("Deleted", "MixedServices", "Service_Code", txtServiceCode.Text)
                Else
                    rs.Close()
                    ' Re-ticking the box raises CheckedChanged again with Checked True, which
                    ' keeps the group visible.
                    Me.chkMixedTreatments.Checked = True
                    Exit Sub
                End If
            End If
            rs.Close()
            grpMixedServices.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Picks a component service through the search dialog when the code or name column is
    ''' double-clicked. The current code is passed so the dialog knows which service is being
    ''' edited.
    ''' </summary>
    Private Sub grdMixedServices_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMixedServices.DoubleClick
        Dim i As Integer
        If grdMixedServices.ColSel = 2 Or grdMixedServices.ColSel = 3 Then
            Dim frm As New frmServiceSearch
            frm.SelectSingleValue = True : frm.CurrentServiceCode = txtServiceCode.Text : frm.ShowDialog()
            If frm.SearchStr = "" Then Exit Sub
            Dim rs As New ADODB.Recordset
            ' SearchStr is placed inside IN(...) as it stands. Only the first returned row is
            ' used.
            rs = FetchRs("SELECT Service_Code,ServiceName,MixedCourseYesNo from Services_Master where Service_Code in (" & frm.SearchStr & ")")
            If Not rs.EOF Then
                ' A mixed course cannot be a component of another mixed course.
                If rs.Fields("MixedCourseYesNo").Value = True Then
                    MsgBox("Cannot have mixed Courses for a Mixed Course", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                Else
                    grdMixedServices(grdMixedServices.RowSel, 2) = rs.Fields("Service_Code").Value
                    grdMixedServices(grdMixedServices.RowSel, 3) = rs.Fields("ServiceName").Value
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any edit flags the row "M" in column 4 so SaveQtyPrices will update it. Entering a price in
    ''' the last row appends a new blank row and renumbers column 1, so there is always an empty row
    ''' to type in.
    ''' </summary>
    Private Sub grdProductPricing_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdProductPricing.AfterEdit
        grdProductPricing(e.Row, 4) = "M"
        If e.Col = 3 Then
            If Len(grdProductPricing(e.Row, 3)) > 0 Then
                If e.Row + 1 = grdProductPricing.Rows.Count Then
                    grdProductPricing.Rows.Add()
                    Dim i As Integer
                    For i = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
                        grdProductPricing(i, 1) = i
                    Next
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the price grid: the row is flagged "M" in column 6. Entering a commission in
    ''' column 5 on the last row adds a new row, but only when that row already has a component name
    ''' in column 3.
    ''' </summary>
    Private Sub grdMixedServices_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdMixedServices.AfterEdit
        grdMixedServices(e.Row, 6) = "M"
        If e.Col = 5 Then
            If Len(grdMixedServices(e.Row, 3)) > 0 Then
                If e.Row + 1 = grdMixedServices.Rows.Count Then
                    grdMixedServices.Rows.Add()
                    Dim i As Integer
                    For i = grdMixedServices.Rows.Fixed To grdMixedServices.Rows.Count - 1
                        grdMixedServices(i, 1) = i
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Delete key removes the current mixed row. A saved row (ID in column 0) is soft-deleted
    ''' in the database and logged after confirmation. An unsaved row is just removed. The final
    ''' unsaved row is kept so there is always an entry row.
    ''' </summary>
    Private Sub grdMixedServices_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMixedServices.KeyUp
        Try
            If e.KeyValue = Keys.Delete Then
                ' Row 0 is the header and a negative row means no selection, so neither can be
                ' deleted.
                If grdMixedServices.Row < 1 Then Exit Sub
                If grdMixedServices.Row = grdMixedServices.Rows.Count Then Exit Sub
                If Len(grdMixedServices(grdMixedServices.Row, 0)) = 0 And grdMixedServices.Row + 1 = grdMixedServices.Rows.Count Then Exit Sub
                If grdMixedServices(grdMixedServices.Row, 0) > 0 Then
                    If MsgBox("Are you sure you want to delete the record Permanently", MsgBoxStyle.YesNo + MsgBoxStyle.Information, AppTitle) = MsgBoxResult.Yes Then 'Record has already been sent
                        Conn.Execute("Update Services_MixedServices Set Is_Deleted='Y',ModifiedBy='" & gUserID & "', ModifiedDateTime=getdate()  where Service_DtlID=" & grdMixedServices(grdMixedServices.Row, 0) & "")
                        UpdateLogMaster("Deleted", "MixedServices", "Service_DtlID", grdMixedServices(grdMixedServices.Row, 0))
                        grdMixedServices.RemoveItem(grdMixedServices.Row)
                    End If
                Else
                    grdMixedServices.RemoveItem(grdMixedServices.Row)
                End If
                Dim i As Integer
                For i = grdMixedServices.Rows.Fixed To grdMixedServices.Rows.Count - 1
                    grdMixedServices(i, 1) = i
                Next
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Same delete logic as grdMixedServices_KeyUp, applied to Services_Pricing and its
    ''' Service_PriceID.
    ''' </summary>
    Private Sub grdProductPricing_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdProductPricing.KeyUp
        Try
            If e.KeyValue = Keys.Delete Then
                If grdProductPricing.Row < 1 Then Exit Sub
                If grdProductPricing.Row = grdProductPricing.Rows.Count Then Exit Sub
                If Len(grdProductPricing(grdProductPricing.Row, 0)) = 0 And grdProductPricing.Row + 1 = grdProductPricing.Rows.Count Then Exit Sub
                If grdProductPricing(grdProductPricing.Row, 0) > 0 Then
                    If MsgBox("Are you sure you want to delete the record Permanently", MsgBoxStyle.YesNo + MsgBoxStyle.Information, AppTitle) = MsgBoxResult.Yes Then 'Record has already been sent
                        Conn.Execute("Update Services_Pricing Set Is_Deleted='Y',ModifiedBy='" & gUserID & "', ModifiedDateTime=getdate()  where Service_PriceID=" & grdProductPricing(grdProductPricing.Row, 0) & "")
                        UpdateLogMaster("Deleted", "Services_Pricing", "Service_PriceID", grdProductPricing(grdProductPricing.Row, 0))
                        grdProductPricing.RemoveItem(grdProductPricing.Row)
                    End If
                Else
                    grdProductPricing.RemoveItem(grdProductPricing.Row)
                End If
                Dim i As Integer
                For i = grdProductPricing.Rows.Fixed To grdProductPricing.Rows.Count - 1
                    grdProductPricing(i, 1) = i
                Next
            End If
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Br_Code of the first Branch_Information row, or Nothing when the table is empty.
    ''' UpdateLogMaster stores this value, while the other writes use gBranchCode.
    ''' </summary>
    Private Function GetBranchCode() As String
        Dim rsBr As New ADODB.Recordset
        rsBr = FetchRs("Select Br_Code from Branch_Information")
        If Not rsBr.EOF Then
            GetBranchCode = rsBr.Fields(0).Value
        End If
        rsBr.Close()
    End Function

    ''' <summary>
    ''' Next Log_Master ID, which is the current maximum plus 1, or 1 for an empty table: a maximum
    ''' of 41 gives 42. As a side effect it stores the ID in lMaxLogId, which is how later detail
    ''' rows find their master row.
    ''' </summary>
    Private Function GetMaxLogID() As Decimal
        Dim rsLog As New ADODB.Recordset
        rsLog = FetchRs("Select isNull(max(LogMaster_Id)+1,1) from Log_Master")
        If Not rsLog.EOF Then
            GetMaxLogID = CLng(rsLog.Fields(0).Value) : lMaxLogId = GetMaxLogID
            rsLog.Close()
        End If
    End Function

    Private Sub frmServices_Individual_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The code box gets focus every time the form is activated.
        txtServiceCode.Focus()
    End Sub
    ''' <summary>
    ''' Logs each changed value in Modify mode. The first change writes a Log_Master row, which sets
    ''' lMaxLogId through GetMaxLogID. Every change then adds a Log_Detail row under that ID. The
    ''' table name on the master row depends on which check finds the first change.
    ''' </summary>
    Private Sub CheckandUpdateLogFile()
        Dim ctrl As Control, tval As Object : Dim strUnslit() As String
        Dim i, j As Integer
        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then
                ' The Tag text before the separator is logged as the column name and the part
                ' after it as the old value. Controls whose stored old value is blank are skipped.
                tval = Split(ctrl.Tag, "¬~¬!")
                If tval(1) <> "" And tval(1) <> ctrl.Text Then
                    If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services_Master", "Service_Code", txtServiceCode.Text)
                    UpdateLogDetail(lMaxLogId, tval(0), tval(1), ctrl.Text)
                End If
            End If
        Next
        tval = Split(chkMixedTreatments.Tag, "¬~¬!") : Dim str As String
        If chkMixedTreatments.Checked = True Then str = "True" Else str = "False"
        If tval(1) <> "" And tval(1) <> str Then
            If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services", "Service_Code", txtServiceCode.Text)
            UpdateLogDetail(lMaxLogId, tval(0), tval(1), str)
        End If
        tval = Split(cmbVATPercentage.Tag, "¬~¬!")
        If tval(1) <> "" And tval(1) <> cmbVATPercentage.Text Then
            If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services", "Service_Code", txtServiceCode.Text)
            UpdateLogDetail(lMaxLogId, tval(0), tval(1), cmbVATPercentage.Text)
        End If
        tval = Split(cmbCategoryLevel1.Tag, "¬~¬!")
        If tval(1) <> "" And tval(1) <> cmbCategoryLevel1.Text Then
            If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services", "Service_Code", txtServiceCode.Text)
            UpdateLogDetail(lMaxLogId, tval(0), tval(1), cmbCategoryLevel1.Text)
        End If
        tval = Split(cmbServiceTime.Tag, "¬~¬!")
        If tval(1) <> "" And tval(1) <> cmbServiceTime.Text Then
            If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services", "Service_Code", txtServiceCode.Text)
            UpdateLogDetail(lMaxLogId, tval(0), tval(1), cmbServiceTime.Text)
        End If

        'Check Price Grid
        Dim rs As New ADODB.Recordset
        For i = 1 To grdProductPricing.Rows.Count - 1    'Check for the Modified Service_PriceId's
            If Len(grdProductPricing(i, 0)) > 0 Then
                ' The two empty columns shift NumberOfServices and Price to field indexes 2 and 3,
                ' matching grid columns 2 and 3. The header row (row 0) then supplies the column
                ' name for the log.
                rs = FetchRs("Select '' ,'' , NumberOfServices,Price from Services_Pricing where Service_PriceID=" & grdProductPricing(i, 0) & " and Is_Deleted='N'")
                If Not rs.EOF Then
                    For j = 2 To rs.Fields.Count - 1
                        If IsDBNull(rs.Fields(j).Value) = False Then
                            If rs.Fields(j).Value <> grdProductPricing(i, j) Then    'Modifified 
                                If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services_Pricing", "Service_Code", txtServiceCode.Text)
                                UpdateLogDetail(lMaxLogId, grdProductPricing(0, j), rs.Fields(j).Value, grdProductPricing(i, j))
                            End If
                        End If
                    Next
                End If
                rs.Close()
            End If
        Next
        'Check Mixed Services Grid
        For i = 1 To grdMixedServices.Rows.Count - 1
            If Len(grdMixedServices(i, 0)) > 0 Then
                ' The empty columns line the fields up with grid columns 2 to 5. Index 3 is the
                ' grid's name column and has no database value, so the loop skips it.
                rs = FetchRs("Select '' ,'', IndividualService_Code,'' ,NumberOfServices,CommissionPercentage from Services_MixedServices where Service_DtlID=" & grdMixedServices(i, 0))
                If Not rs.EOF Then
                    For j = 2 To rs.Fields.Count - 1
                        If IsDBNull(rs.Fields(j).Value) = False Then
                            If j = 3 Then
                            ElseIf rs.Fields(j).Value <> grdMixedServices(i, j) Then    'Modifified 
                                If lMaxLogId = 0 Then UpdateLogMaster("Modified", "Services_MixedServices", "Service_Code", txtServiceCode.Text)
                                UpdateLogDetail(lMaxLogId, grdMixedServices(0, j), rs.Fields(j).Value, grdMixedServices(i, j))
                            End If
                        End If
                    Next
                End If
                rs.Close()
            End If
        Next
        ' Setting the Decimal to Nothing makes it 0, so the next save starts a new Log_Master row.
        lMaxLogId = Nothing
    End Sub
    ''' <summary>
    ''' Writes one Log_Master row under a fresh ID from GetMaxLogID. This also leaves that ID in
    ''' lMaxLogId for the UpdateLogDetail calls that follow.
    ''' </summary>
    Private Sub UpdateLogMaster(ByVal TaskDone As String, ByVal TableName As String, ByVal ColumnName As String, ByVal ColumnValue As String)
        Dim LogMasterId As Decimal = GetMaxLogID()
        Dim rs As New ADODB.Recordset
        rs.Open("Select * from Log_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("LogMaster_Id").Value = LogMasterId
        rs.Fields("TableChanged").Value = TableName
        rs.Fields("PrimaryKeyCoulumnName").Value = ColumnName
        rs.Fields("PrimaryKeyValue").Value = ColumnValue
        rs.Fields("ModifiedDateTime").Value = Date.Now()
        rs.Fields("ModifiedBranch").Value = GetBranchCode()
        rs.Fields("ModifiedBy").Value = gUserID
        rs.Fields("TaskDone").Value = TaskDone
        rs.Update()
        rs.Close()
    End Sub
    ''' <summary>
    ''' Adds one Log_Detail row that records a column's old and new value under the given Log_Master
    ''' ID.
    ''' </summary>
    Private Sub UpdateLogDetail(ByVal LogMasterId As Decimal, ByVal ColumnName As String, ByVal PreviousValue As String, ByVal NewValue As String)
        Dim rs As New ADODB.Recordset
        rs.Open("Select * from Log_Detail", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("Log_MasterID").Value = LogMasterId
        rs.Fields("PreviousValue").Value = PreviousValue
        rs.Fields("NewValue").Value = NewValue
        rs.Fields("ColumnName").Value = ColumnName
        rs.Fields("Br_Code").Value = gBranchCode
        rs.Update()
        rs.Close()
    End Sub

    ''' <summary>
    ''' The handler has no body, so a single click does nothing; components are picked by
    ''' double-click.
    ''' </summary>
    Private Sub grdMixedServices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMixedServices.Click

    End Sub
End Class
