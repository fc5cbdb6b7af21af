Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents btnREPORTS As System.Windows.Forms.Button
    Friend WithEvents btnCUSTOMERS As System.Windows.Forms.Button
    Friend WithEvents btnSTOCKADJUSTMENT As System.Windows.Forms.Button
    Friend WithEvents btnGRN As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents btnProducts As System.Windows.Forms.Button
    Friend WithEvents btnEmployee As System.Windows.Forms.Button
    Friend WithEvents btnCompany As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuDownloadLicense As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuickMenus As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductionScreen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockwastagebyCategory As System.Windows.Forms.MenuItem

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents mnuMainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCompanyInfo1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCompanyInformation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployees As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAccessRights As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNameTitlesList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuServices As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRooms As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChangepassword As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogOut As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductCategory1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProductCategory2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_Sub_Services As System.Windows.Forms.MenuItem
    Friend WithEvents mnuServicesRoomsLinking As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEmployeesServicesLinking As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProducts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUnitOfMeasure As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSuppliers As System.Windows.Forms.MenuItem
    Friend WithEvents ImgLeftMenu As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Public WithEvents lstVwMenu As System.Windows.Forms.ListView
    Friend WithEvents mnuPurchaseOrders As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPurchaseOrderList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInventory As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGRN As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLocations As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockMovementReasonsListing As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStockAdjustmentReasonsListing As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuStockMovement As System.Windows.Forms.MenuItem
End Class
