''' <summary>
''' The day's bookings: every booked part of a service on the chosen date (time, customer, service, staff, room,
''' status). New opens the appointment screen for a new booking, Modify (or a double click) the selected one.
''' </summary>
Public Class frmAppointment_Booking

    Private Sub frmAppointment_Booking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        dtpDate.Value = Today
        cmdShow_Click(Me, e)
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowTable(grdAppointments, ParamTable("Select s.Appointment_MasterID,s.AppointmentStartDateTime,s.AppointmentEndDateTime,m.CustomerAccNo,c.CompanyName,s.Sub_Service_Code_Name," & _
                                              "s.TobeServedBy,s.ServiceRoom,s.ServiceStatus from Appointments_Sub_Detail s join Appointments_Master m on m.AppointmentID=s.Appointment_MasterID " & _
                                              "left join Customers c on c.CUSTOMER_ACNO=m.CustomerAccNo where s.AppointmentStartDateTime>=@p0 and s.AppointmentStartDateTime<@p1 " & _
                                              "order by s.AppointmentStartDateTime", dtpDate.Value.Date, dtpDate.Value.Date.AddDays(1)), _
                  "Start", "End", "Customer Acc No", "Customer", "Service", "Served By", "Room", "Status")
    End Sub

    Private Sub OpenAppointment(ByVal AppointmentID As Decimal)
        Dim frm As New frmNewAppointment
        frm.Mode = IIf(AppointmentID > 0, "Modify", "Add")
        frm.SelectedAppointmentID = AppointmentID
        frm.ShowDialog()
        cmdShow_Click(Me, Nothing)
    End Sub

    Private Sub cmdNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewAppointment.Click
        OpenAppointment(0)
    End Sub

    Private Sub cmdModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModify.Click, grdAppointments.DoubleClick
        If SelectedRowID(grdAppointments) = 0 Then
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        OpenAppointment(SelectedRowID(grdAppointments))
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAppointment_Booking_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If NewBookingScreen Is Me Then NewBookingScreen = Nothing
    End Sub
End Class
