''' <summary>
''' Builds a grid of flat buttons from a query, one per result row with column 0 as its Tag and
''' column 1 as its caption, and re-raises each button's click as aButtonClicked so a host can see
''' which row was picked.
''' </summary>
Public Class DefaultPanelControl
    Public Delegate Sub ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event aButtonClicked As ButtonClicked
    Public Sub LoadButtons(ByVal qry As String, Optional FILLPANEL As Boolean = False, Optional fontsize As Integer = 10)
        Dim Dttable As DataTable = LoadDataTable(qry)
        pnl_Products2.Controls.Clear()
        Dim i As Integer
        Dim Pwidth As Long = pnl_Products2.Width
        Dim pHeight As Long = pnl_Products1.Height
        Dim Bwidth As Int16 = 78
        Dim bHeight As Int16 = 48
        Bwidth = Pwidth / 6
        bHeight = pHeight / 6
        Dim NumCols As Integer = 6
        ' With FILLPANEL the grid is near square: for 10 rows, NumCols rounds the square root 3.16
        ' to 3, and 10 Mod 3 leaves 1, so NumRows becomes 10/3+1 rounded to 4, giving buttons a
        ' third of the width and a quarter of the height.
        If FILLPANEL = True AndAlso Dttable.Rows.Count > 0 Then
            Dim rowsCount As Integer = Dttable.Rows.Count
            NumCols = Math.Sqrt(rowsCount)
            Dim NumRows As Integer = IIf(rowsCount Mod NumCols > 0, IIf(CInt(rowsCount / NumCols) > NumCols, rowsCount / NumCols, rowsCount / NumCols + 1), rowsCount / NumCols)
            Bwidth = Math.Floor(Pwidth / NumCols)
            bHeight = Math.Floor(pHeight / NumRows)
        End If

        Dim X As Decimal
        Dim Y As Decimal
        For i = 0 To Dttable.Rows.Count - 1
            Dim Btn As New Button
            ' Starts a new row when the next button would run past the panel width.
            If (X + Bwidth) > Pwidth Then
                X = 0
                Y = Y + bHeight
            End If
            Btn.Left = X
            X = X + Bwidth
            Btn.Width = Bwidth

            Btn.Height = bHeight
            Btn.ForeColor = Color.SteelBlue
            Btn.BackColor = Color.White
            Btn.Tag = Dttable.Rows(i)(0)
            Btn.Text = Dttable.Rows(i)(1)
            Btn.Top = Y
            Btn.FlatStyle = FlatStyle.Flat
            Btn.Font = New Font("Arial", fontsize, System.Drawing.FontStyle.Regular)
            AddHandler Btn.Click, AddressOf ProdutsClicked
            DesignButton(Btn, False)
            pnl_Products2.Controls.Add(Btn)
        Next
        Dttable.Dispose()
    End Sub
    Private Sub ProdutsClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent aButtonClicked(sender, e)
    End Sub
End Class
