Imports NorteZa
Imports Xunit

''' <summary>
''' Issue 34's grid job: a typed grid column keeps its value when text it can't hold is typed into it, on the back
''' office's Payment Screen Denominations (its Value column is Decimal), opened from the menu after 1001 signs in.
''' </summary>
Public Class GridTypedCellTests
    Implements IClassFixture(Of SqlStandInFixture), IDisposable

    Public Sub New()
        SignIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SignOut()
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
