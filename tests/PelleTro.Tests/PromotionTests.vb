Imports PelleTro
Imports Xunit

''' <summary>
''' A discount promotion as the back office's promotion screen (036 frmPromotionProductsDiscount) writes it
''' (detail rows under Promotion_MasterID, dates in Promotion_From/Promotion_To, Is_Deleted left unset) changes the
''' price on the till's sales screens, opened behind the licence check as the other till tests open them.
''' </summary>
<Collection("Till")>
Public Class PromotionTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        StartBehindTheLicenceCheck()
        DisableCashRegister = False
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub BackOfficeDiscountPromotionLowersThePrice(ByVal screen As String)
        ParamExecute("Insert into Promotions_Master(Promotion_Id,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,CreatedBy,CreatedDateTime) values (990025,'Cola 10% off','',@p0,@p0,'Discount on Product/s','1001',getdate())", Today.ToString("dd MMMM yyyy"))
        ParamExecute("Insert into Promotions_Detail(Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Discount_Percentage,CreatedBy,CreatedDateTime) values (990025,'P1001',1,10,'1001',getdate())")
        Dim total As String = ""
        Try
            OnScreen(screen, Sub(frm)
                                 Scan(frm, "5000112548167")
                                 total = Nett(frm)
                             End Sub)
        Finally
            ParamExecute("Delete from Promotions_Detail where Promotion_MasterID=990025")
            ParamExecute("Delete from Promotions_Master where Promotion_Id=990025")
        End Try
        ' Cola at 0.80 less 10%.
        Assert.Equal("0.72", total)
    End Sub

    <Theory, InlineData("frmSales"), InlineData("frmSales_V1"), InlineData("frmSales_V1_EV")>
    Public Sub DiscountPromotionCoversTheUnitsOfAFreeProductPromotion(ByVal screen As String)
        ParamExecute("Insert into Promotions_Master(Promotion_Id,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,CreatedBy,CreatedDateTime) values (990026,'Cola offers','',@p0,@p0,'Discount on Product/s','1001',getdate())", Today.ToString("dd MMMM yyyy"))
        ParamExecute("Insert into Promotions_Detail(Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Getting_CentralProductCode,Getting_Qty,Discount_Percentage,CreatedBy,CreatedDateTime) values (990026,'P1001',2,'P1001',1,100,'1001',getdate())")
        ParamExecute("Insert into Promotions_Detail(Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Discount_Percentage,CreatedBy,CreatedDateTime) values (990026,'P1001',1,50,'1001',getdate())")
        Dim total As String = ""
        Try
            OnScreen(screen, Sub(frm)
                                 For i As Integer = 1 To 4
                                     Scan(frm, "5000112548167")
                                 Next
                                 total = Nett(frm)
                             End Sub)
        Finally
            ParamExecute("Delete from Promotions_Detail where Promotion_MasterID=990026")
            ParamExecute("Delete from Promotions_Master where Promotion_Id=990026")
        End Try
        ' Four colas at 0.80: buy 2 get 1 free makes 2.40; half price on all four makes 1.60, the lower.
        Assert.Equal("1.60", total)
    End Sub
End Class
