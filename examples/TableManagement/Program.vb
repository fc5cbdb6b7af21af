Imports System.Globalization
Imports TableManagement

''' <summary>
''' The till's part for 029 TableManagement and 025 HospitalityReports: connects to the SQL Server stand-in
''' (database Hospitality on 127.0.0.1), puts today's demo orders in when there are none, and opens ManageTables
''' (tables, tabs) and the six forms the way their code expects. Run (stand-in started):
''' mono examples/TableManagement/bin/Debug/TableManagementExample.exe   (prints land in bin/Debug/Spool)
''' </summary>
Public Module Program
    Const ConnStr As String = "Driver={SQL Server};Server=127.0.0.1;Database=Hospitality;Uid=sa;Pwd="

    Sub Main()
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
        Application.EnableVisualStyles()
        DemoOrders()
        Dim till As New Form With {.Text = "Hospitality till", .Width = 260, .Height = 420}
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
        till.Controls.Add(buttons)
        Dim add = Sub(text As String, act As Action)
                      Dim b As New Button With {.Text = text, .Width = 220}
                      AddHandler b.Click, Sub() act()
                      buttons.Controls.Add(b)
                  End Sub
        add("Tables", Sub() ShowTables(False))
        add("Tabs", Sub() ShowTables(True))
        add("Standard messages", Sub() Call New frmApplicationMessages With {.ConnectionStr = ConnStr}.ShowDialog())
        add("Compliment reasons", Sub() Call New frmComplimentReasons With {.ConnectionStr = ConnStr}.ShowDialog())
        add("Customer payment", Sub() Call New frmCustomerPayment With {.ConnectionStr = ConnStr, .gSelectedCustomerID = 1, .gTillNumber = 1, .gEmpID = 1}.ShowDialog())
        add("Customer addresses", Sub() Call New frmMultipleAddresses With {.ConnectionStr = ConnStr, .gSelectedCustomerID = 1}.ShowDialog())
        add("Orders status", Sub() Call New frmOrdersStatus With {.ConnectionStr = ConnStr}.ShowDialog())
        add("Kitchen messages (order 1)", AddressOf SendMessages)
        add("Print receipt (order 1)", Sub() Call New Hospitality.Reports.HospReports().ReportOrderReceipt(ConnStr, 1, "POSPrinter"))
        Application.Run(till)
    End Sub

    ''' <summary>
    ''' ManageTables on a panel of a form of its own: its Close button closes the form; a tab picked disposes its
    ''' parent, the panel, and the form then closes. The choice is read after: the tab, or the tables the control
    ''' lists (Close empties SelectedTables).
    ''' </summary>
    Sub ShowTables(ByVal tabs As Boolean)
        Dim host As New Form With {.Text = If(tabs, "Tabs", "Tables"), .AutoSize = True}
        Dim panel As New Panel With {.AutoSize = True}
        Dim mt As New ManageTables With {.Connstr = ConnStr}
        mt.BookingString = "Select TableNumbers as TableNumber from TempOrders where TabOrder=0 and OrderStatus in ('OrderOpen','OrderOnHold')"
        panel.Controls.Add(mt)
        host.Controls.Add(panel)
        AddHandler panel.Disposed, Sub() host.Close()
        mt.LoadColors()
        If tabs Then mt.LoadTabNumbers() Else mt.LoadAllTables()
        host.ShowDialog()
        MsgBox(If(tabs, "Tab chosen: " & mt.SelectedTab, "Tables chosen: " & mt.SelectedTablesList.Text), MsgBoxStyle.Information, "Hospitality till")
    End Sub

    ''' <summary>The messages screen for order 1: ManageTables lists the standard messages to pick.</summary>
    Sub SendMessages()
        Dim frm As New frmApplicationMsgs_Printing With {.ConnectionStr = ConnStr, .OrderID = 1}
        Dim mt As ManageTables = frm.Controls.Find("ManageTables1", True)(0)
        mt.Connstr = ConnStr
        mt.LoadColors()
        mt.LoadMessages()
        frm.ShowDialog()
    End Sub

    ''' <summary>What the till would have rung up today: tab 1 (order 1) and table 3, both for customer 1.</summary>
    Sub DemoOrders()
        Dim cn As New ADODB.Connection
        cn.Open(ConnStr)
        Dim rs As ADODB.Recordset = cn.Execute("Select count(*) from Customers where CustId=1")
        If rs.Fields(0).Value = 0 Then cn.Execute("Insert into Customers (CustId,CompanyName,Address,City,ZipCode,CreditLimit,OutStandingBalance) values (1,'Acme Ltd','1 Road','Leeds','LS1 1AA',500,65)")
        rs.Close()
        cn.Execute("Update TempOrders set OrderDate=getdate() where OrderID in (1,2)")
        rs = cn.Execute("Select count(*) from TempOrders where OrderID in (1,2)")
        If rs.Fields(0).Value = 0 Then
            cn.Execute("Delete from TempOrderDetails where OrderID in (1,2)")
            cn.Execute("Insert into TempOrders (OrderID,OrderNumber,TabOrder,TableNumbers,OrderStatus,OrderDate,CustId,CustName,OrderRef,TotalOrderValue) values (1,1,1,'','OrderOpen',getdate(),1,'Acme Ltd','T1',40)")
            cn.Execute("Insert into TempOrders (OrderID,OrderNumber,TabOrder,TableNumbers,OrderStatus,OrderDate,CustId,CustName,OrderRef,TotalOrderValue) values (2,2,0,'3','OrderOpen',getdate(),1,'Acme Ltd','T2',25)")
            cn.Execute("Insert into TempOrderDetails (OrderID,ProductName,Quantity,Price,Printer) values (1,'Soup',2,6.5,'POSPrinter')")
            cn.Execute("Insert into TempOrderDetails (OrderID,ProductName,Quantity,Price,Printer) values (1,'Steak',1,27,'POSPrinter')")
            cn.Execute("Insert into TempOrderDetails (OrderID,ProductName,Quantity,Price,Printer) values (2,'Salad',2,12.5,'POSPrinter')")
        End If
        rs.Close()
        cn.Close()
    End Sub
End Module
