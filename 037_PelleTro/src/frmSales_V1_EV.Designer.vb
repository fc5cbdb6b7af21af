Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents pnlPrinterStatus As System.Windows.Forms.Panel
    Friend WithEvents lblPrinterStatus As System.Windows.Forms.Label
    Friend WithEvents lblVATTotal As System.Windows.Forms.Label
    Friend WithEvents lblVATCaption As System.Windows.Forms.Label

    Public Sub New()
        curImage = Nothing
        UserEntered_Services_OverallDisc = False
        UserEntered_Products_OverallDisc = False
        clickedColor = Color.BlanchedAlmond
        clickedForeColor = Color.Black
        PrintTo = False
        ClickedWeightProduct = False
        PaymentScreenOpen = False
        BuyXForY = False
        MiscProductDefined = False
        NonMiscProductDefined = False
        PayoutProductDefined = False
        PaypointProductDefined = False
        PayzoneProductDefined = False
        weighingItems = False
        HasPriceOverride = False
        LoyaltyDiscVal = 0D
        LoyalityDisc = False
        WeightProductExists = False
        ProductPopup = ""
        HASVATRELIEFITEMS = False
        ZeroRatedVAT = False
        ActualButtonSize = New Button()
        previousstarted = CDate("01/01/2016")
        WeightOverwritten = False
        QuickPayment = False
        gridimageloaded = False
        InitializeComponent()
        promoOnSpent = "no"
        SpentPromoList = New String(1, 3) {}
        SpentPromoList(0, 0) = "100"
        SpentPromoList(0, 1) = "2"
        SpentPromoList(0, 2) = "16U$$$210227$$$210476$$$"
        zeroList = ""
        promo_indexs = ""
        promo_applied = New Collection()
        promo_values = New Collection()
        promo_text = New Collection()
        promo_ini_flag = ""
        stInt = 0
        Prom_Amt_Spend_data = modTeldeNia.LoadDataTable("select * from dbo.View_Prom_Amt_Spend")
        prom_prod_Amt_Spend_data = modTeldeNia.LoadDataTable("select * from dbo.View_Products_Prom_Amt_Spend")
        prom_free_Cheap_data = modTeldeNia.LoadDataTable("select * from dbo.View_Prom_free_cheap")
        prom_prod_free_cheap_data = modTeldeNia.LoadDataTable("select * from dbo.View_products_promo_free_cheap")
        prom_bundle_data = modTeldeNia.LoadDataTable("select * from dbo.View_Prom_Bundle")
        prom_prod_bundle_data = modTeldeNia.LoadDataTable("select * from dbo.View_products_prom_bundle")
        prom_bundle_clasify_data = modTeldeNia.LoadDataTable("select * from dbo.View_prom_bundle_clasify")
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbTypeOfCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSearchProducts As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtProductCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdMisc As System.Windows.Forms.Button
    Friend WithEvents lblTillNo As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdNewSales As System.Windows.Forms.Button
    Friend WithEvents cmdCustomer As System.Windows.Forms.Button
    Friend WithEvents cmdRefund As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents cmdDeactivateDiscount As System.Windows.Forms.Button
    Friend WithEvents cmdActivateDiscount As System.Windows.Forms.Button
    Friend WithEvents cmdUnHoldSales As System.Windows.Forms.Button
    Friend WithEvents cmdHoldSales As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteItem As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdTakePayment As System.Windows.Forms.Button
    Friend WithEvents lblNumberOfItems As System.Windows.Forms.Label
    Friend WithEvents grpCustomerDetails As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreditAvailable As System.Windows.Forms.Label
    Friend WithEvents lblCreditAvailableCaption As System.Windows.Forms.Label
    Friend WithEvents lblTown As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimitValue As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCaptionPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCaptionTown As System.Windows.Forms.Label
    Friend WithEvents lblCaptionAddress As System.Windows.Forms.Label
    Friend WithEvents lblCaptionCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblPostCode As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
