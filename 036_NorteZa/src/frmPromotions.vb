''' <summary>
''' Form that, on load, fills three product pickers with central product codes and fits itself below
''' the main screen's company button; its button closes it by disposing it.
''' </summary>
Public Class frmPromotions

    Private Sub frmPromotions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' All three combos run the same query, so they list identical codes.
        FillFieldValues_Combo(Me.cmbProduct1, "select Central_Product_Code from Product_Master")
        FillFieldValues_Combo(Me.cmbProduct2, "select Central_Product_Code from Product_Master")
        FillFieldValues_Combo(Me.cmbProduct3, "select Central_Product_Code from Product_Master")


        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.KeyPreview = True

        Me.Width = modTeldeNia.NewMainScreen.Width

        ' Height shrinks by the Top offset, so Top plus Height equals the main screen's height.
        Me.Top = modTeldeNia.NewMainScreen.btnCompany.Height
        Me.Height = modTeldeNia.NewMainScreen.Height - modTeldeNia.NewMainScreen.btnCompany.Height

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    Private Sub frmPromotions_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
