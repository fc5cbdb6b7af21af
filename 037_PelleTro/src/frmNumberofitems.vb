''' <summary>
''' Shows one button per quantity and records the quantity the user clicks. On load it copies the
''' first column of dtProducts, which must be set before the form loads, into the qty table, and
''' puts 1 first when no product row already holds 1. LoadPanel then sizes the buttons to fill
''' Panel1 as a grid, or uses a fixed size at 48 or more quantities, and wires each button to
''' ProdutsClicked. A click stores the button's number in selectedqty and closes the form, so the
''' caller reads selectedqty afterwards.
''' </summary>
Public Class frmNumberofitems

    Public dtProducts As DataTable

    ''' <summary>
    ''' Set by Load when any dtProducts row already holds 1, so that 1 is not added to the list
    ''' twice.
    ''' </summary>
    Private singleqtyExists As Boolean = False

    Private dtqty As DataTable 'data table for storing qty
    Public selectedqty As Integer ' to load qty
    Private Sub frmNumberofitems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        For i = 0 To dtProducts.Rows.Count - 1
            If dtProducts.Rows(i).Item(0) = 1 Then
                singleqtyExists = True
                Exit For
            End If
        Next


        dtqty = New DataTable("Qty")
        Dim qty As DataColumn
        qty = New DataColumn
        qty.DataType = System.Type.GetType("System.Int32")
        qty.ColumnName = "qty"
        dtqty.Columns.Add(qty)

        If singleqtyExists = False Then
            Dim row = dtqty.NewRow()
            row("qty") = 1
            dtqty.Rows.Add(row)
        End If

        For i = 0 To dtProducts.Rows.Count - 1
            Dim row = dtqty.NewRow()
            row("qty") = dtProducts.Rows(i).Item(0)
            dtqty.Rows.Add(row)
        Next

        LoadPanel("", Panel1)

    End Sub

    Sub LoadPanel(ByVal sqlString As String, ByVal pnl As Panel)

        Dim totalCount As Integer
        Dim thisRecH As Long
        Dim nexttop As Decimal = 0
        Dim thisRecW As Long
        Dim nextleft As Decimal = 0
        Dim p As Integer


        Dim btnW As Short
        Dim btnH As Short
        Dim rw As Integer

        Try
            pnl.Controls.Clear()
            ' thisRecH holds the panel width and thisRecW its height, and the sizing and wrapping
            ' below use them that way.
            thisRecH = Panel1.Width
            thisRecW = Panel1.Height

            totalCount = dtqty.Rows.Count
            btnW = 73
            btnH = 46
            If (totalCount >= 48) = True Then
                btnW = 73
                btnH = 46
                rw = 6
            Else
                ' Load always leaves at least one row, so rw is at least 1. With 4 rows, rw is 2
                ' and p is 2, so each button gets half the panel width and half its height.
                rw = CInt(Math.Sqrt(totalCount))
                p = IIf(totalCount Mod rw > 0, IIf(CInt(totalCount / rw) > rw, totalCount / rw, totalCount / rw + 1), totalCount / rw)
                btnW = thisRecH \ rw
                btnH = thisRecW / p
            End If


            For y = 0 To totalCount - 1

                ' A new row starts once the next button would pass the panel width.
                If nextleft > 0 AndAlso nextleft + btnW > thisRecH Then
                    nextleft = 0
                    nexttop += btnH
                End If
                Dim btnProduct As New Button
                btnProduct.Left = nextleft
                nextleft += btnW
                btnProduct.Width = btnW
                btnProduct.Height = btnH
                btnProduct.ForeColor = Color.Black
                btnProduct.BackColor = Color.White
                btnProduct.Tag = dtqty.Rows(y).Item(0)
                btnProduct.Text = dtqty.Rows(y).Item(0)
                btnProduct.Top = nexttop
                btnProduct.FlatStyle = FlatStyle.Flat

                'Add Handler
                AddHandler btnProduct.Click, AddressOf Me.ProdutsClicked
                'Add Button To Panel

                pnl.Controls.Add(btnProduct)

            Next

        Catch ex As Exception

            MsgBox("Error Loading Items", vbInformation, AppTitle)
        End Try
    End Sub

    Public Sub ProdutsClicked(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btn As Button = CType(sender, Button)
        ' The button text holds the quantity and is converted back to an Integer here.
        selectedqty = btn.Text
        Me.Close()

    End Sub


End Class
