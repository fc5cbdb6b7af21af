Imports System.IO
Imports NorteZa
Imports Xunit

' The weighing-scale export, seeded-product and typed-grid-cell jobs through the back office's screens, on the
' database as database/schema builds it, logged in as 1001 (the other parts of this class).

Partial Public Class MenuScreensTests
    ''' <summary>The product code on the product screen, which onScreen fills and saves (closed if the save leaves it open); the messages shown.</summary>
    Private Shared Function SaveProduct(ByVal code As String, ByVal onScreen As Action(Of Form)) As String()
        Return ModifyProduct(code, Sub(dlg)
                                       onScreen(dlg)
                                       If dlg.Visible Then dlg.Close()
                                   End Sub).ToArray()
    End Function

    <Fact>
    Public Sub WeighingScaleExportHoldsOnlyTheProductsMarkedForTheScaleWithTheirDepartment()
        ParamExecute("Insert into General_ReasonList (Reason,TableLinkedTo) values ('Greengrocer','Meat Scale Departments')")
        Dim setting As String = ExporttoWeighingScale
        ExporttoWeighingScale = "Y"
        Try
            Assert.Equal({AppTitle & ": " & RecordUpdated}, SaveProduct("W2001", Sub(dlg)
                                                                                   CType(Ctl(dlg, "chkexporttoweighingscale"), CheckBox).Checked = True
                                                                                   Dim cmb As ComboBox = Ctl(dlg, "cmbWeighingScaleDepartments")
                                                                                   cmb.SelectedIndex = cmb.FindStringExact("Greengrocer")
                                                                                   Click(dlg, "Button2")
                                                                               End Sub))
        Finally
            ExporttoWeighingScale = setting
        End Try
        Directory.CreateDirectory("C:/obsatiaCSV")
        Assert.Equal({AppTitle & ": Exported to C:\obsatiaCSV\WeighingScale.csv", AppTitle & ": Weighing scale file created"},
                     Answering(Sub() NewMainScreen.mnuCreateWeighingScaleExport.PerformClick()).ToArray())
        Dim lines As String() = File.ReadAllLines("C:/obsatiaCSV/WeighingScale.csv")
        Dim department As Integer = Array.IndexOf(lines(0).Split(","c), "WeighingScaleDepartment")
        Assert.Equal({"W2001 Greengrocer"}, lines.Skip(1).Select(Function(l) l.Split(","c)(0) & " " & l.Split(","c)(department)).ToArray())
    End Sub

    <Fact>
    Public Sub SeededProductOpensAndSavesUnchanged()
        Const Product As String = "Select Product_Name,Product_Description,Category_ID1,Category_ID2,SubCategoryID,UnitOfSale,HotProduct,Vat_Percentage,Cost_Price from Product_Master where Central_Product_Code='P1001'"
        Dim before As Object() = ParamTable(Product).Rows(0).ItemArray
        Assert.Equal({AppTitle & ": " & RecordUpdated}, SaveProduct("P1001", Sub(dlg) Click(dlg, "Button2")))
        Assert.Equal(before, ParamTable(Product).Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub TextTypedIntoTheDenominationValueLeavesTheOldValueAndSaves()
        NewMainScreen.mnuDisplayPaymentDenominations.PerformClick()
        Dim frm As frmPaymentScreenCashDenominations = Child(Of frmPaymentScreenCashDenominations)()
        Dim grd As C1.Win.C1FlexGrid.C1FlexGrid = Grid(frm, "grdDenominationGrid")
        grd.Select(1, 2)
        grd.StartEditing(1, 2)
        grd.Editor.Text = "abc"
        grd.FinishEditing(False)
        Assert.Equal(50D, CDec(grd(1, 2)))
        Dim seen As List(Of String) = Answering(Sub() Click(frm, "cmdSave"))
        Assert.Equal(New String() {AppTitle & ": " & RecordUpdated}, seen.ToArray())
        Assert.Equal(50D, getDecimalValue(Scalar("Select CurrencyValue from Currency_HotKeys where CurrencyID=1")))
    End Sub
End Class
