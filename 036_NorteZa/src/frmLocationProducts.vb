''' <summary>
''' Lists the products stocked at one location: on load, if the caller has set LocationCode, it
''' fills the grid with that location's products whose quantity is above zero, then numbers column
''' 1. With LocationCode empty, the grid stays cleared.
''' </summary>
Public Class frmLocationProducts
    Public LocationCode As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmLocationProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IntialiseGrid()
        If LocationCode <> "" Then
            lblLocationCode.Text = LocationCode
            ' Quotes are doubled to embed the code in the SQL literal. The empty Srno column holds
            ' the numbers written afterwards.
            FillGridAddFromRow("Select Central_Product_Code, '' as Srno,Central_Product_Code,Product_Description,Quantity FROM View_LocationsStock Where Location_Code='" & Replace(LocationCode, "'", "''") & "' and Quantity>0", 1L, grdLocations, False, False)
            FillGridIndex()
        End If
    End Sub
    Private Sub IntialiseGrid()
        ' Leaves only row 0, which the numbering loop skips.
        grdLocations.Rows.Count = 1
        FillGridIndex()

    End Sub
    Private Sub FillGridIndex()
        Dim i As Integer

        For i = 1 To grdLocations.Rows.Count - 1

            ' With three data rows, rows 1 to 3 get 1, 2 and 3.
            grdLocations(i, 1) = i
        Next

    End Sub
End Class
