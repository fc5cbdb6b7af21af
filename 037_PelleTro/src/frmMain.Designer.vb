Partial Class frmMain
    Inherits System.Windows.Forms.Form
    Public WithEvents mnuMainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangepassword As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogOut As System.Windows.Forms.MenuItem
    Friend WithEvents ImgLeftMenu As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuTillSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAppointmentsBookings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAppointments As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_DiscountReasonLists As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSales As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAdminModeVisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMenuInvisibleMode As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPettyCash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalesEnquiry As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCustomerPayments As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCashDrawer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEndOfDayBalancing As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEndOfDayDenominations As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_Sales_Main As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefunds As System.Windows.Forms.MenuItem
    Friend WithEvents tmrPostGiftCards As System.Windows.Forms.Timer
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuAdminModeVisible = New System.Windows.Forms.MenuItem()
        Me.mnuMenuInvisibleMode = New System.Windows.Forms.MenuItem()
        Me.mnuTillSettings = New System.Windows.Forms.MenuItem()
        Me.mnuAppointmentsBookings = New System.Windows.Forms.MenuItem()
        Me.mnuAppointments = New System.Windows.Forms.MenuItem()
        Me.mnu_Sales_Main = New System.Windows.Forms.MenuItem()
        Me.mnuSales = New System.Windows.Forms.MenuItem()
        Me.mnuPettyCash = New System.Windows.Forms.MenuItem()
        Me.mnu_DiscountReasonLists = New System.Windows.Forms.MenuItem()
        Me.mnuSalesEnquiry = New System.Windows.Forms.MenuItem()
        Me.mnuRefunds = New System.Windows.Forms.MenuItem()
        Me.mnuCashDrawer = New System.Windows.Forms.MenuItem()
        Me.mnuEndOfDayBalancing = New System.Windows.Forms.MenuItem()
        Me.mnuEndOfDayDenominations = New System.Windows.Forms.MenuItem()
        Me.mnuCustomers = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerList = New System.Windows.Forms.MenuItem()
        Me.mnuCustomerPayments = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuChangepassword = New System.Windows.Forms.MenuItem()
        Me.mnuLogOut = New System.Windows.Forms.MenuItem()
        Me.ImgLeftMenu = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmrPostGiftCards = New System.Windows.Forms.Timer(Me.components)
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMainMenu
        '
        Me.mnuMainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTillSettings, Me.mnuAppointmentsBookings, Me.mnu_Sales_Main, Me.mnuCustomers, Me.MenuItem3})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit, Me.mnuAdminModeVisible, Me.mnuMenuInvisibleMode})
        Me.mnuFile.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuFile.Text = "&Files"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuExit.ShowShortcut = False
        Me.mnuExit.Text = "&Exit"
        '
        'mnuAdminModeVisible
        '
        Me.mnuAdminModeVisible.Index = 1
        Me.mnuAdminModeVisible.Shortcut = System.Windows.Forms.Shortcut.CtrlF10
        Me.mnuAdminModeVisible.Text = "AdminMode"
        Me.mnuAdminModeVisible.Visible = False
        '
        'mnuMenuInvisibleMode
        '
        Me.mnuMenuInvisibleMode.Index = 2
        Me.mnuMenuInvisibleMode.Shortcut = System.Windows.Forms.Shortcut.CtrlF11
        Me.mnuMenuInvisibleMode.Text = "AdminModeInvisible"
        Me.mnuMenuInvisibleMode.Visible = False
        '
        'mnuTillSettings
        '
        Me.mnuTillSettings.Index = 1
        Me.mnuTillSettings.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTillSettings.ShowShortcut = False
        Me.mnuTillSettings.Text = "&Till Settings"
        '
        'mnuAppointmentsBookings
        '
        Me.mnuAppointmentsBookings.Index = 2
        Me.mnuAppointmentsBookings.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAppointments})
        Me.mnuAppointmentsBookings.Text = "Appointments&/Bookings"
        Me.mnuAppointmentsBookings.Visible = False
        '
        'mnuAppointments
        '
        Me.mnuAppointments.Index = 0
        Me.mnuAppointments.Text = "&Appointments"
        Me.mnuAppointments.Visible = False
        '
        'mnu_Sales_Main
        '
        Me.mnu_Sales_Main.Index = 3
        Me.mnu_Sales_Main.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSales, Me.mnuPettyCash, Me.mnu_DiscountReasonLists, Me.mnuSalesEnquiry, Me.mnuRefunds, Me.mnuCashDrawer, Me.mnuEndOfDayBalancing, Me.mnuEndOfDayDenominations})
        Me.mnu_Sales_Main.Text = "&Sales"
        '
        'mnuSales
        '
        Me.mnuSales.Index = 0
        Me.mnuSales.Text = "&Sales"
        '
        'mnuPettyCash
        '
        Me.mnuPettyCash.Index = 1
        Me.mnuPettyCash.Text = "&Petty Cash"
        '
        'mnu_DiscountReasonLists
        '
        Me.mnu_DiscountReasonLists.Index = 2
        Me.mnu_DiscountReasonLists.Text = "Discount &Reason Lists"
        Me.mnu_DiscountReasonLists.Visible = False
        '
        'mnuSalesEnquiry
        '
        Me.mnuSalesEnquiry.Index = 3
        Me.mnuSalesEnquiry.Text = "Sales &Enquiry"
        '
        'mnuRefunds
        '
        Me.mnuRefunds.Index = 4
        Me.mnuRefunds.Text = "&Refunds"
        '
        'mnuCashDrawer
        '
        Me.mnuCashDrawer.Index = 5
        Me.mnuCashDrawer.Text = "Cash &Drawer"
        '
        'mnuEndOfDayBalancing
        '
        Me.mnuEndOfDayBalancing.Index = 6
        Me.mnuEndOfDayBalancing.Text = "End &Of Day Balancing"
        '
        'mnuEndOfDayDenominations
        '
        Me.mnuEndOfDayDenominations.Index = 7
        Me.mnuEndOfDayDenominations.Text = "E&nd Of Day Denominations"
        Me.mnuEndOfDayDenominations.Visible = False
        '
        'mnuCustomers
        '
        Me.mnuCustomers.Index = 4
        Me.mnuCustomers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCustomerList, Me.mnuCustomerPayments})
        Me.mnuCustomers.Text = "C&ustomers"
        '
        'mnuCustomerList
        '
        Me.mnuCustomerList.Index = 0
        Me.mnuCustomerList.Text = "&Customer List"
        '
        'mnuCustomerPayments
        '
        Me.mnuCustomerPayments.Index = 1
        Me.mnuCustomerPayments.Text = "Customer &Payments"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuChangepassword, Me.mnuLogOut})
        Me.MenuItem3.Text = "Misce&llaneous"
        '
        'mnuChangepassword
        '
        Me.mnuChangepassword.Index = 0
        Me.mnuChangepassword.Text = "Change &Password"
        '
        'mnuLogOut
        '
        Me.mnuLogOut.Index = 1
        Me.mnuLogOut.Text = "Log &Out"
        '
        'ImgLeftMenu
        '
        Me.ImgLeftMenu.ImageStream = CType(resources.GetObject("ImgLeftMenu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLeftMenu.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLeftMenu.Images.SetKeyName(0, "")
        Me.ImgLeftMenu.Images.SetKeyName(1, "")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 14400000
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1022, 758)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.mnuMainMenu
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
