Imports System.IO
Imports System.Reflection
Imports PelleTro
Imports Xunit

''' <summary>
''' The till's appointment screen: the line discount's reason and the sub-service grid's
''' click, against the SQL Server stand-in (PelleTroTest), behind the licence check as the other till tests start.
''' </summary>
<Collection("Till")>
Public Class AppointmentTests
    Implements IClassFixture(Of SqlStandInFixture)

    Private ReadOnly Tag As String = (DateTime.Now.Ticks \ 1000 Mod 100000000).ToString()

    Public Sub New()
        StartBehindTheLicenceCheck()
        If NewMainScreen Is Nothing Then NewMainScreen = New frmMain
        If LoadDataTable("Select Service_Code from Services_Master where Service_Code='S27'").Rows.Count = 0 Then
            ParamExecute("Insert into Services_Master(Service_Code,ServiceName,Vat_Percentage,ServiceTime,Service_BarCode,CommissionPercentage,Is_Deleted) values ('S27','Pedicure',20,30,'S27BC',5,'N')")
            ParamExecute("Insert into Services_Pricing(Service_Code,NumberOfServices,Price,Is_Deleted) values ('S27',1,40,'N')")
        End If
    End Sub

    Private Shared Sub Clicked(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The appointment screen with service S27 (40.00) booked for a customer of this run, in a room.</summary>
    Private Function Booked() As frmNewAppointment
        Dim frm As New frmNewAppointment
        frm.Show()
        Ctl(frm, "txtCustomerRef").Text = "Ann Lee"
        Ctl(frm, "txtCustomerRef").Tag = "AT" & Tag
        Dim box As Control = Ctl(frm, "txtServiceBarCode")
        box.Text = "S27BC"
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs(Chr(13))})
        CType(Ctl(frm, "grdSubService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 7) = "Room 1"
        Return frm
    End Function

    <Fact>
    Public Sub LineDiscountWithAPickedReasonSaves()
        Dim frm As frmNewAppointment = Booked()
        Dim grid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdMainService")
        grid.Select(1, 9)
        Answering(Sub() Clicked(grid), Sub(dlg)
                                           Ctl(dlg, "txtDiscount").Text = "10"
                                           CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                                       End Sub)
        grid.Select(1, 10)
        Clicked(grid)
        Dim reasons As ComboBox = Ctl(frm, "cmbDiscountReason")
        reasons.SelectedIndex = reasons.FindStringExact("Damaged packaging")
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(reasons, New Object() {EventArgs.Empty})
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(frm, "cmdSave"), Button).PerformClick())
        frm.Dispose()
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Dim line As DataRow = ParamTable("Select d.LineDiscountReason,d.TotalLinePrice from Appointments_Detail d join Appointments_Master m on m.AppointmentID=d.Appointment_MasterID where m.CustomerAccNo=@p0", "AT" & Tag).Rows(0)
        Assert.Equal("Damaged packaging", line(0))
        Assert.Equal(36D, getDecimalValue(line(1)))
    End Sub

    <Fact>
    Public Sub ATapOnServedBySetsTheEmployee()
        Dim frm As frmNewAppointment = Booked()
        Dim subGrid As C1.Win.C1FlexGrid.C1FlexGrid = Ctl(frm, "grdSubService")
        subGrid.Select(1, 8)
        Answering(Sub() Clicked(subGrid), Sub(dlg)
                                              Ctl(dlg, "txtEntered").Text = "1001"
                                              CType(Ctl(dlg, "cmdEnter"), Button).PerformClick()
                                          End Sub)
        Dim servedBy As String = CStr(subGrid(1, 8))
        Dim packed As String = CStr(CType(Ctl(frm, "grdMainService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 8))
        frm.Dispose()
        Assert.Equal("System Administrator - 1001", servedBy)
        Assert.Contains("~~~System Administrator - 1001~~~", packed)
    End Sub

    <Fact>
    Public Sub ASecondServiceAtTheSameTimeWithTheSameStaffIsRefused()
        Dim frm As frmNewAppointment = Booked()
        Dim box As Control = Ctl(frm, "txtServiceBarCode")
        box.Text = "S27BC"
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs(Chr(13))})
        CType(Ctl(frm, "grdSubService"), C1.Win.C1FlexGrid.C1FlexGrid)(1, 7) = "Room 1"
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(frm, "cmdSave"), Button).PerformClick())
        frm.Dispose()
        Assert.Equal(New String() {AppTitle & ": Appointment Slot is Already defined against Pedicure in line 1"}, seen.ToArray())
        Assert.Equal(0, ParamTable("Select AppointmentID from Appointments_Master where CustomerAccNo=@p0", "AT" & Tag).Rows.Count)
    End Sub

    ' ---- A customer added through the appointment screen's customer search (the optical customer screen) ----

    <Fact>
    Public Sub AHowDidYouHearAboutUsAnswerIsSavedWhole()
        Dim frm As New frmCustomerDetails_New
        frm.mode = "Add"
        frm.Show()
        Ctl(frm, "txtAccNo").Text = "HA" & Tag
        Ctl(frm, "txtCustomerName").Text = "Ann Lee"
        Ctl(frm, "txtAddressLine1").Text = "1 High Street"
        Ctl(frm, "txtTown").Text = "Leeds"
        Ctl(frm, "txtPostCode").Text = "LS1 1AA"
        Ctl(frm, "cmbCustomerType").Text = "Staff"
        ' Typed key by key (WM_CHAR), as a box's length limit holds only for typing.
        Dim said As Control = Ctl(frm, "txtHearAboutUs")
        For Each c As Char In "A friend at work"
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(said, New Object() {Message.Create(said.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
        Dim seen As List(Of String) = Answering(Sub() CType(Ctl(frm, "cmdSave"), Button).PerformClick())
        frm.Dispose()
        Assert.Equal(New String() {AppTitle & ": " & RecordAdded}, seen.ToArray())
        Assert.Equal("A friend at work", ParamTable("Select Hear_AboutUs from Customers where CUSTOMER_ACNO=@p0", "HA" & Tag).Rows(0)(0))
    End Sub
End Class
