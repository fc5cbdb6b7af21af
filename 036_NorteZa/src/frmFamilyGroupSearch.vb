' Implements a search dialog for picking family groups by name, description, product fields and a
' four-level category cascade. On load the grid is laid out and the top category list is filled,
' and each category choice refills the levels below it from database views. Search rebuilds the
' grid and builds one SQL query from every non-empty filter, which FillGrid loads into the grid.
' Select or Select All collects the column-0 values of the chosen rows into the public SearchStr
' as a comma-separated list and closes the form, so the caller reads SearchStr after the dialog
' returns.
Option Strict Off
Option Explicit On

Public Class frmFamilyGroupSearch
    ''' <summary>
    ''' Result handed back to the caller; the selection handlers append to whatever it already holds
    ''' rather than resetting it.
    ''' </summary>
    Public SearchStr As String


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every TextBox directly inside GroupBox1 is blanked and all four category combos are
    ''' deselected, then the grid is rebuilt empty so stale results do not remain.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim ctrl As Control

        For Each ctrl In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
            cmbCategoryLevel1.SelectedIndex = -1
            cmbCategoryLevel2.SelectedIndex = -1
            cmbCategoryLevel3.SelectedIndex = -1
            cmbCategoryLevel4.SelectedIndex = -1
        Next ctrl
        IntializeGrids()
    End Sub
    ''' <summary>
    ''' Resets the grid to one header row plus one blank data row with four columns; column 0 gets
    ''' no caption here, and the selection handlers read the ID from it.
    ''' </summary>
    Private Sub IntializeGrids()
        grdProductsList.Clear()
        grdProductsList.Cols.Count = 4
        grdProductsList.Rows.Count = 1 + 1

        grdProductsList.Cols(1).Caption = "Sr.No."
        grdProductsList.Cols(1).Width = 50
        grdProductsList.Cols(1).AllowEditing = False
        grdProductsList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        Dim i As Integer
        ' Numbers the data rows from the first non-fixed row; with Count = 2 and one fixed row
        ' this writes 1 into row 1.
        For i = grdProductsList.Rows.Fixed To grdProductsList.Rows.Count - 1
            grdProductsList.Item(i, 1) = i
        Next

        grdProductsList.Cols(2).Caption = "Family Group Name"
        grdProductsList.Cols(2).Width = 350
        grdProductsList.Cols(2).AllowEditing = False
        grdProductsList.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdProductsList.Cols(3).Caption = "Family Group Description"
        grdProductsList.Cols(3).Width = 600
        grdProductsList.Cols(3).AllowEditing = False
        grdProductsList.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

    End Sub
    ''' <summary>
    ''' Only level 1 is filled at start; levels 2 to 4 stay empty until a parent is chosen, so the
    ''' cascade always starts from the top.
    ''' </summary>
    Private Sub FillDefaults()
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        ' Only categories not flagged as deleted are offered, and Distinct removes repeated names.
        modTeldeNia.FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
    End Sub

    ''' <summary>
    ''' Changing level 1 makes every lower list invalid, so all three are emptied before level 2 is
    ''' refilled for the new parent.
    ''' </summary>
    Private Sub cmbCategoryLevel1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel1.SelectedIndexChanged
        cmbCategoryLevel2.Items.Clear()
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel1.Text <> "" Then
            modTeldeNia.FillCombo(cmbCategoryLevel2, "Select Category_Name2 from ViewCategories12 where Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name2")
        End If
    End Sub

    Private Sub cmbCategoryLevel2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel2.SelectedIndexChanged
        cmbCategoryLevel3.Items.Clear()
        cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel2.Text <> "" Then
            ' Filtering on both parent names limits level 3 to the branch actually chosen, even if
            ' a level-2 name occurs under more than one level-1 category.
            modTeldeNia.FillCombo(cmbCategoryLevel3, "Select Category_Name3 from ViewCategories123 where Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name3")
        End If
    End Sub
    Private Sub cmbCategoryLevel3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoryLevel3.SelectedIndexChanged
        cmbCategoryLevel4.Items.Clear()
        If cmbCategoryLevel3.Text <> "" Then
            ' Level 4 is constrained by all three ancestors for the same reason.
            modTeldeNia.FillCombo(cmbCategoryLevel4, "Select Category_Name4 from ViewCategories1234 where Category_Name3='" & modTeldeNia.FixQuotes(cmbCategoryLevel3.Text) & "' and Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "' and Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "' order by Category_Name4")
        End If
    End Sub

    ''' <summary>
    ''' Grid layout and the level-1 list are prepared first; form colours are applied last, after
    ''' the controls are set up.
    ''' </summary>
    Private Sub frmFamilyGroupSearch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        IntializeGrids()
        FillDefaults()
        ModColorSchemes.SetFormColors(Me)
    End Sub


    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        IntializeGrids()
        Dim strQuery As String
        ' "where 1=1" lets every optional filter below start with " and", whichever ones are
        ' present. The empty SrNo column pads the result to four columns like the grid. Distinct
        ' keeps one row per group even when several products in the view match.
        strQuery = "SELECT     distinct(FamilyGroupID) as ID,'' as SrNo, FamilyGroupName, Description  FROM ViewForProductGrouping where 1=1 "

        ' Text fields become substring matches; for example, a name of "ab" alone gives "... where
        ' 1=1 and FamilyGroupName like '%ab%' Order by FamilyGroupName".
        If txtFamilyGroupName.Text <> "" Then
            strQuery = strQuery & " and FamilyGroupName like '%" & modTeldeNia.FixQuotes(txtFamilyGroupName.Text) & "%' "
        End If
        If txtFamilyGroupDescription.Text <> "" Then
            strQuery = strQuery & " and Description like '%" & modTeldeNia.FixQuotes(txtFamilyGroupDescription.Text) & "%' "
        End If
        If txtCentralProductCode.Text <> "" Then
            strQuery = strQuery & " and Central_Product_Code like '%" & modTeldeNia.FixQuotes(txtCentralProductCode.Text) & "%' "
        End If
        If txtProductName.Text <> "" Then
            strQuery = strQuery & " and Product_Name like '%" & modTeldeNia.FixQuotes(txtProductName.Text) & "%' "
        End If
        If txtProductDescription.Text <> "" Then
            strQuery = strQuery & " and Product_Description like '%" & modTeldeNia.FixQuotes(txtProductDescription.Text) & "%' "
        End If
        ' Category combos become exact matches, and each level is applied independently of the
        ' others.
        If cmbCategoryLevel1.Text <> "" Then
            strQuery = strQuery & " and  Category_Name1='" & modTeldeNia.FixQuotes(cmbCategoryLevel1.Text) & "'"
        End If
        If cmbCategoryLevel2.Text <> "" Then
            strQuery = strQuery & " and  Category_Name2='" & modTeldeNia.FixQuotes(cmbCategoryLevel2.Text) & "'"
        End If
        If cmbCategoryLevel3.Text <> "" Then
            strQuery = strQuery & " and  Category_Name3='" & modTeldeNia.FixQuotes(cmbCategoryLevel3.Text) & "'"
        End If
        If cmbCategoryLevel4.Text <> "" Then
            strQuery = strQuery & " and  Category_Name4='" & modTeldeNia.FixQuotes(cmbCategoryLevel4.Text) & "'"
        End If

        strQuery = strQuery & " Order by FamilyGroupName "
        modTeldeNia.FillGrid(strQuery, grdProductsList, True, False)
    End Sub

    ''' <summary>
    ''' Row 0 is the single header row, so scanning starts at 1; selected rows with IDs 7 and 12
    ''' give "7,12". With Option Strict Off, the grid's Object cell value is converted to String
    ''' implicitly.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim i As Integer

        For i = 1 To grdProductsList.Rows.Count - 1
            If grdProductsList.Rows(i).Selected Then
                If SearchStr = "" Then
                    SearchStr = grdProductsList.Item(i, 0)
                Else
                    SearchStr = SearchStr & "," & grdProductsList.Item(i, 0)
                End If
            End If
        Next i
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike Select, this takes every data row whether or not it is highlighted.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Dim i As Integer

        For i = 1 To grdProductsList.Rows.Count - 1
            If SearchStr = "" Then
                SearchStr = grdProductsList.Item(i, 0)
            Else
                SearchStr = SearchStr & "," & grdProductsList.Item(i, 0)
            End If
        Next i
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asc of the Enter key character is 13, which equals Keys.Enter, so pressing Enter in this
    ''' field runs the same search as the Search button; the other field handlers below repeat this
    ''' pattern.
    ''' </summary>
    Private Sub cmbCategoryLevel1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel1.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub cmbCategoryLevel2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel2.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub cmbCategoryLevel3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel3.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub cmbCategoryLevel4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel4.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub txtCentralProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCentralProductCode.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub txtFamilyGroupDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFamilyGroupDescription.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub txtFamilyGroupName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFamilyGroupName.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub txtProductDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductDescription.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub txtProductName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Enter
                cmdSearch_Click(Me, e)
        End Select
    End Sub

    Private Sub NetResize2_BeforeControlResize(ByVal oControl As System.Windows.Forms.Control, ByVal bCtrlResize As Boolean, ByVal bFontResize As Boolean)

    End Sub
End Class
