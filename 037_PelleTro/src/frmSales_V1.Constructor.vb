' Prepares the sales form for use. The constructor resets its flags and counters to defaults, lets
' the designer build the controls, then seeds a small in-memory spend promotion list and loads
' each promotion table from a database view. Dispose releases the designer's component container
' before the base form cleans up.
Imports PrivaVia.Functions
Imports ObsatiaItemMapping.modItemMapping
Imports ECRUTILATLLib._DECRUtil
Imports System.Math
Imports PelleTro.Functions

Partial Public Class frmSales_V1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' These defaults are assigned before InitializeComponent runs, so they are already in
        ' place while the controls are created.
        curImage = Nothing
        UserEntered_Services_OverallDisc = False
        UserEntered_Products_OverallDisc = False
        clickedColor = System.Drawing.Color.BlanchedAlmond
        clickedForeColor = System.Drawing.Color.Black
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
        ActualButtonSize = New System.Windows.Forms.Button()
        previousstarted = CDate("01/01/2016")
        WeightOverwritten = False
        QuickPayment = False
        gridimageloaded = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        promoOnSpent = "no"
        ' ReDim gives a 2 by 4 array. Only row 0, columns 0 to 2, is filled below, so the other
        ' cells stay Nothing.
        ReDim SpentPromoList(1, 3)
        SpentPromoList(0, 0) = "100"
        SpentPromoList(0, 1) = "2"
        SpentPromoList(0, 2) = "16U$$$210227$$$210476$$$"
        zeroList = ""
        promo_indexs = ""
        ' Each collection starts empty rather than Nothing, so later code can add to it straight
        ' away.
        promo_applied = New Collection
        promo_values = New Collection
        promo_text = New Collection
        promo_ini_flag = ""
        stInt = 0

        ' Each view is read in full, once, when the form is constructed. Promotion views and their
        ' product views load in pairs.
        Prom_Amt_Spend_data = LoadDataTable("select * from dbo.View_Prom_Amt_Spend")
        prom_prod_Amt_Spend_data = LoadDataTable("select * from dbo.View_Products_Prom_Amt_Spend")

        prom_free_Cheap_data = LoadDataTable("select * from dbo.View_Prom_free_cheap")
        prom_prod_free_cheap_data = LoadDataTable("select * from dbo.View_products_promo_free_cheap")

        prom_bundle_data = LoadDataTable("select * from dbo.View_Prom_Bundle")
        prom_prod_bundle_data = LoadDataTable("select * from dbo.View_products_prom_bundle")

        prom_bundle_clasify_data = LoadDataTable("select * from dbo.View_prom_bundle_clasify")

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; when disposing is False
        ' only the base cleanup runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region


End Class
