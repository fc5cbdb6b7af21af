' Builds a grid of flat buttons in pnl_Products2 from the table LoadDataTable returns for a query,
' one button per row with column 0 as its Tag and column 1 as its caption, and passes every button
' click on to listeners through aButtonClicked.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports NorteZa.postcodeanywhere.services

#Region "Default Panel"
Public Class DefaultPanelControl

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

	End Sub

	Public Delegate Sub ButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs)

	Public Event aButtonClicked As ButtonClicked

	Public Sub LoadButtons(ByVal qry As String, Optional ByVal FILLPANEL As Boolean = False, Optional ByVal fontsize As Integer = 10)
		Dim Dv As DataTable
		Dv = LoadDataTable(qry)
		Dim X As Integer
		pnl_Products2.Controls.Clear()
		Dim V As Long = pnl_Products2.Width
		Dim H As Long = pnl_Products1.Height
		Dim W As Short = 78
		Dim T As Short = 48
		W = CType(Math.Floor((V / 6)), Short)
		T = CType(Math.Floor((H / 6)), Short)
		Dim RECS As Integer = 6
		If FILLPANEL AndAlso Dv.Rows.Count > 0 Then
			Dim recordcount As Integer = Dv.Rows.Count
			' With FILLPANEL the grid follows the row count: 10 rows give RECS = 3 (the square
			' root rounded) and z = 4 rows, as 10 Mod 3 is 1 and CInt(10/3) = 3 is not above 3; a
			' 600-wide panel then gets 200-wide buttons, three to a row, each a quarter of
			' pnl_Products1's height.
			RECS = CType(Math.Sqrt(recordcount), Integer)
			Dim z As Integer = CInt(IIf(recordcount Mod RECS > 0, IIf(CInt(recordcount / RECS) > RECS, recordcount / RECS, (recordcount / RECS) + 1), recordcount / RECS))
			W = CType(Math.Floor((V / RECS)), Short)
			T = CType(Math.Floor((H / z)), Short)
		End If
		Dim nxt, nxtY As Decimal
		For X = 0 To Dv.Rows.Count - 1
			Dim btn As New Button
			btn.Left = nxt
			nxt += W
			btn.Width = W
			btn.Height = T
			btn.ForeColor = Color.SteelBlue
			btn.BackColor = Color.White
			btn.Tag = Dv.Rows(X)(0)
			btn.Text = Dv.Rows(X)(1)
			btn.Top = nxtY
			btn.FlatStyle = FlatStyle.Flat
			btn.Font = New Font("Arial", fontsize, FontStyle.Regular)
			' Wrap to a new row when the next button would not fit within the panel width.
			If nxt + W > V Then
				nxt = 0
				nxtY += T
			End If
			AddHandler btn.Click, AddressOf ProdutsClicked
			DesignButton(btn, False)
			pnl_Products2.Controls.Add(btn)
		Next
		Dv.Dispose()
	End Sub

	''' <summary>
	''' Handlers receive the clicked button as sender, so its Tag gives the row's first column.
	''' </summary>
	Private Sub ProdutsClicked(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent aButtonClicked(sender, e)
	End Sub
End Class
#End Region
