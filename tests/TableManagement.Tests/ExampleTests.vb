Imports System.Linq
Imports Xunit

' Answering closes every message box the application opens, so the test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The hospitality example's table and tab screens (examples/TableManagement, ManageTables hosted the way the till
''' hosts it), against the SQL Server stand-in (database Hospitality).
''' </summary>
Public Class ExampleTests
    Implements IClassFixture(Of SqlStandInFixture)

    ''' <summary>
    ''' Runs the example's ShowTables from a till window that is up; pick runs on the table screen once that is
    ''' shown. Returns the message boxes; usable tells whether the till window takes input again after.
    ''' </summary>
    Private Shared Function ShowTables(ByVal tabs As Boolean, ByVal pick As Action(Of Form), ByRef usable As Boolean) As List(Of String)
        Using till As New Form
            till.Show()
            till.BeginInvoke(Sub() pick(Application.OpenForms.Cast(Of Form).Last()))
            ShowTables = Answering(Sub() TableManagementExample.Program.ShowTables(tabs))
            usable = till.Enabled
        End Using
    End Function

    <Fact>
    Public Sub TheTablesChosenAreReportedAfterClose()
        Dim usable As Boolean
        Dim seen As List(Of String) = ShowTables(False, Sub(host)
                                                            CType(Ctl(host, "bt2"), Button).PerformClick()
                                                            CType(Ctl(host, "bt4"), Button).PerformClick()
                                                            CType(Ctl(host, "BClose"), Button).PerformClick()
                                                        End Sub, usable)
        Assert.Equal({"Hospitality till: Tables chosen: 4 2"}, seen.ToArray())
    End Sub

    <Fact>
    Public Sub APickedTabIsReportedAndTheTillStaysUsable()
        Dim usable As Boolean
        Dim seen As List(Of String) = ShowTables(True, Sub(host) CType(Ctl(host, "bt5"), Button).PerformClick(), usable)
        Assert.Equal({"Hospitality till: Tab chosen: 5"}, seen.ToArray())
        Assert.True(usable)
    End Sub
End Class
