Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmSearchList
	Inherits System.Windows.Forms.Form

    Public ComboQuery As String 'query to fill the search by combo
    Public TableLink1 As String
    Public SearchQuery As String 'To fill the grid
	Public SelectedID As String
	Public SelectedString As String
    Public DisplayColumn As Integer
    Public NewButtonDisplay As Boolean
    Public NewButtonForm As String
    Public WhereExists As Boolean

    Private Sub frmSearchList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
		FillFieldValues_Combo(cmbSearchBy, ComboQuery)
		If cmbSearchBy.Items.Count > 0 Then
			cmbSearchBy.SelectedIndex = 0
		End If
        dtpFromDate.Value = VB.Today
        dtpToDate.Value = VB.Today
        FillColumnHeaders(SearchQuery, grdSearchGrid)
        cmdNew.Visible = VB.IIf(NewButtonDisplay = True, True, False)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            Dim lSearchQuery As String

            lSearchQuery = SearchQuery
            grdSearchGrid.Rows.Count = 1
            grdSearchGrid.Rows.Count = 2
            If VB.InStr(cmbSearchBy.Text, "Date", CompareMethod.Text) = 0 Then
                If Len(Trim(txtSearchValue.Text)) = 0 Then
                    MsgBox("Please enter your search criteria before clicking Search", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                    txtSearchValue.Focus()
                    Exit Sub
                End If
            End If
            If dtpFromDate.Value > dtpToDate.Value Then
                MsgBox("From Date cannot be greater than To Date", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                Exit Sub
            End If

            Dim SearchField As String
            Dim rsField As New ADODB.Recordset

            rsField = FetchRs("Select Database_ColumnName from Database_Display_Columns where Display_ColumnName='" & FixQuotes(cmbSearchBy.Text) & "' and TableNameLinked='" & FixQuotes(TableLink1) & "'")

            If Not rsField.EOF Then
                SearchField = rsField("Database_ColumnName").Value
            Else
                Exit Sub
            End If
            rsField.Close()

            If VB.InStr(cmbSearchBy.Text, "Date", CompareMethod.Binary) > 0 Then
                If WhereExists Then
                    lSearchQuery = lSearchQuery & " and [" & SearchField & "] >= '" & FormatDate(dtpFromDate.Value) & "' and " & SearchField & "<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtpToDate.Value)) & "'"
                Else
                    lSearchQuery = lSearchQuery & " where [" & SearchField & "] >= '" & FormatDate(dtpFromDate.Value) & "' and " & SearchField & "<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtpToDate.Value)) & "'"
                End If
            Else
                If WhereExists Then
                    lSearchQuery = lSearchQuery & " and [" & SearchField & "] like '%" & FixQuotes(txtSearchValue.Text) & "%'"
                Else
                    lSearchQuery = lSearchQuery & " where [" & SearchField & "] like '%" & FixQuotes(txtSearchValue.Text) & "%'"
                End If
            End If

            FillGrid(lSearchQuery, grdSearchGrid)
        Catch
            MsgBox(Err.Description & "Error in Search", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try
    End Sub

    Private Sub cmbSearchBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearchBy.SelectedIndexChanged
        If VB.InStr(cmbSearchBy.Text, "Date", CompareMethod.Text) > 0 Then
            dtpFromDate.Visible = True
            dtpToDate.Visible = True
            dtpFromDate.Value = VB.Today
            dtpToDate.Value = VB.Today
            txtSearchValue.Visible = False
        Else
            dtpFromDate.Visible = False
            dtpToDate.Visible = False
            txtSearchValue.Visible = True
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        cmbSearchBy.SelectedIndex = 0
        txtSearchValue.Text = ""
        grdSearchGrid.Rows.Count = 1
        grdSearchGrid.Rows.Count = 2
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim IDString As String
        Dim DisplayString As String
        Dim iCount As Integer

        If CALRINO = "Yes" Then
            If Len(grdSearchGrid.Item(grdSearchGrid.RowSel, 0)) > 0 Then
                For iCount = 1 To grdSearchGrid.Rows.Count - 1
                    If grdSearchGrid.Rows.Item(iCount).Selected = True And Len(grdSearchGrid.Item(iCount, 0)) > 0 Then
                        If (IDString = "") Then
                            IDString = "'" & FixQuotes(grdSearchGrid.Item(iCount, 0)) & "'"
                        Else
                            IDString = IDString & ",'" & FixQuotes(grdSearchGrid.Item(iCount, 0)) & "'"
                        End If
                        If (DisplayString = "") Then
                            DisplayString = "'" & FixQuotes(grdSearchGrid.Item(iCount, DisplayColumn)) & "'"
                        Else
                            DisplayString = DisplayString & "," & FixQuotes(grdSearchGrid.Item(iCount, DisplayColumn)) & ""
                        End If
                    End If
                Next

                SelectedID = IDString
                SelectedString = DisplayString
                Me.Close()
            End If

        Else
            If Len(grdSearchGrid.Item(grdSearchGrid.RowSel, 0)) > 0 Then
                SelectedID = grdSearchGrid.Item(grdSearchGrid.RowSel, 0)
                SelectedString = grdSearchGrid.Item(grdSearchGrid.RowSel, DisplayColumn)
                Me.Close()
            End If
        End If


    End Sub

    Private Sub grdSearchGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSearchGrid.DoubleClick
        cmdSelect_Click(Me, e)
    End Sub

    Private Sub txtSearchValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearchValue.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            cmdSearch_Click(Me, e)
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim lForm As Form
        Select Case NewButtonForm
            Case "Suppliers"
                ' The till holds no supplier screen (036's back office adds suppliers).
        End Select
    End Sub

    Private Sub frmSearchList_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtSearchValue.Focus()
    End Sub
End Class
