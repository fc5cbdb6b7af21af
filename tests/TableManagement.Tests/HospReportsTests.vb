Imports System.Linq
Imports Hospitality.Reports
Imports Xunit

''' <summary>
''' 025's date-range reports, shown in the report viewer, against the SQL Server stand-in (database TableManagementTest).
''' </summary>
Public Class HospReportsTests
    Implements IClassFixture(Of SqlStandInFixture)

    <Fact>
    Public Sub ReservationsOverAMonthEndAreListedAndOthersAreNot()
        Sql("Delete from TableReservations where CustName like 'Range %'")
        Sql("Insert into TableReservations (CustName,ReservationDate,ReservationTime,ReservationStatus) values ('Range January','2026-01-28 19:00','19:00','Booked')")
        Sql("Insert into TableReservations (CustName,ReservationDate,ReservationTime,ReservationStatus) values ('Range March','2026-03-15 19:00','19:00','Booked')")
        Call New HospReports().ReportReservationDateRange(ConnStr, "20/01/2026", "10/02/2026")
        Dim viewer As Form = Application.OpenForms.Cast(Of Form).Last()
        Assert.Equal("Reservation List", viewer.Text)
        Assert.Contains("Range January", viewer.Controls(0).Text)
        Assert.DoesNotContain("Range March", viewer.Controls(0).Text)
        viewer.Close()
    End Sub
End Class
