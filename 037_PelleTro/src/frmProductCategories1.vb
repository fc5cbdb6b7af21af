' Adds or edits one row of Product_Categories_Level1 through a form whose Mode field, set by the
' caller before showing it, chooses between adding and modifying. In Modify mode
' SelectedCategoryCode picks the row. Load fills the colour lists and sets up the discount option,
' then either blanks the text boxes or copies the stored row into the controls. Save validates the
' name and rejects a name already used by another non-deleted category. It then writes the row
' through the shared rsCategory recordset and closes the form. Every database step reuses
' rsCategory, so each one closes it first if it is still open.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Public Class frmProductCategories1

    Inherits System.Windows.Forms.Form

    Public Mode As String
    Public SelectedCategoryCode As String
    ''' <summary>
    ''' Shared by FillRecord, AddNewRecord and UpdateRecord; a step that exits early can leave it
    ''' open, which is why each of them checks State before closing it.
    ''' </summary>
    Dim rsCategory As ADODB.Recordset = New ADODB.Recordset
    Public Dragging As Boolean
    Public mousex, mousey As Integer
    ''' <summary>
    ''' Holds the name of the category just inserted and is set only by AddNewRecord; being public,
    ''' it stays readable on the form object after the form closes.
    ''' </summary>
    Public LastAdded As String

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmProductCategories1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' When GetBranchCodeDefined returns False, load stops here, leaving colours, colour lists
        ' and field values unset.
        If modTeldeNia.GetBranchCodeDefined() = False Then Exit Sub

        ModColorSchemes.SetFormColors(Me)

        With Me
            Label1.BackColor = System.Drawing.Color.Transparent
            Label2.BackColor = System.Drawing.Color.Transparent
            Label3.BackColor = System.Drawing.Color.Transparent
            Label4.BackColor = System.Drawing.Color.Transparent
            Label5.BackColor = System.Drawing.Color.Transparent
            Label6.BackColor = System.Drawing.Color.Transparent

        End With

        ' The colour lists are filled before FillRecord writes any stored colour name into the
        ' combos' Text.
        LoadKnownColors(cmbBackColor)
        LoadKnownColors(cmbForeColor)
        ' The check box and its label show only when the setting equals exactly "Yes"; hidden or
        ' not, its Checked value is still saved by AddNewRecord and UpdateRecord.
        If RestrictCategoriesfromDiscounting = "Yes" Then
            chkNoOverallDiscount.Visible = True
            LBLDoNotApplyOverallDiscount.Visible = True
        Else
            chkNoOverallDiscount.Visible = False
            LBLDoNotApplyOverallDiscount.Visible = False
        End If


        ' Any Mode other than "Add" or "Modify" skips both branches and leaves the controls as
        ' designed.
        If Mode = "Add" Then
            Call intialiseAdd()
        ElseIf Mode = "Modify" Then
            Call FillRecord(SelectedCategoryCode)
            txtCategoryName.Select()
        End If
    End Sub

    ''' <summary>
    ''' Reads the row chosen by the SelectedCategoryCode field and copies it into the controls; with
    ''' no matching row the controls keep their current values. The recordset stays open afterwards,
    ''' and UpdateRecord closes it before its own queries.
    ''' </summary>
    Private Sub FillRecord(ByVal UserCode As VariantType)

        If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()
        ' Val takes the leading number of the code, so "12" selects Category_Id1=12 and an empty
        ' code selects Category_Id1=0.
        rsCategory.Open("Select * from Product_Categories_Level1 where Category_Id1=" & Val(SelectedCategoryCode) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rsCategory.EOF Then
            txtCategoryName.Text = rsCategory.Fields("Category_Name1").Value

            txtCategoryDescription.Text = getStringValue(rsCategory.Fields("Description1").Value, True)
            ' IsProduct is compared with True directly, while DoNotApplyDiscount goes through
            ' getBooleanValue first.
            chkProductBased.Checked = IIf(rsCategory.Fields("IsProduct").Value = True, True, False)

            txtDefaultPopUpMsg.Text = getStringValue(rsCategory.Fields("PopUpMsg").Value, True)
            cmbBackColor.Text = getStringValue(rsCategory.Fields("BackColor").Value, True)
            cmbForeColor.Text = getStringValue(rsCategory.Fields("fOREColor").Value, True)
            chkNoOverallDiscount.Checked = IIf(getBooleanValue(rsCategory.Fields("DoNotApplyDiscount").Value) = True, True, False)


        End If


    End Sub

    ''' <summary>
    ''' Blanks only TextBox controls placed directly in GroupBox1; combo boxes, check boxes and
    ''' controls inside nested containers keep their values.
    ''' </summary>
    Private Sub intialiseAdd()
        With Me.GroupBox1
            Dim i As Control
            For Each i In .Controls
                If TypeOf i Is TextBox Then
                    i.Text = ""
                End If
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Both modes run ValidateForm first; only Modify adds the prompt that copies the pop-up
    ''' message to the products of this category.
    ''' </summary>
    Private Sub cmdSave_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() = True Then
                AddNewRecord()
            End If
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then
                UpdateRecord()
            End If
            ' On Yes, every Product_Master row with this Category_ID1 gets the form's pop-up text
            ' in PopUpNotes, passed through FixQuotes before it goes inside the quoted literal,
            ' and its modifieddatetime set to the server's current time.
            If MsgBox("Are you sure you want to update Pop up Message to all products", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                ExcuteQry_SqlConn_Scalar("Update Product_Master set modifieddatetime=getdate(), PopUpNotes='" & FixQuotes(getStringValue(txtDefaultPopUpMsg.Text, True)) & "' where Category_ID1=" & Val(SelectedCategoryCode))

            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes the next id, checks the name for duplicates, then inserts the row; a duplicate or
    ''' an error shows a message and keeps the form open, while success closes it.
    ''' </summary>
    Private Sub AddNewRecord()
        Try
            Dim rs As New ADODB.Recordset
            ' The next id is the current maximum plus one, falling back to 1 on an empty table;
            ' with ids up to 41 the new row gets 42.
            rs = FetchRs("Select isNull(max(Category_Id1)+1,1) from Product_Categories_Level1")

            Dim iUID As Decimal
            If Not rs.EOF Then
                iUID = CLng(rs.Fields(0).Value)
            Else
                Exit Sub
            End If
            rs.Close()
            If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()

            If chkProductBased.Checked = True Then
                ' A product-based category is checked only against non-deleted product-based ones,
                ' while any other is checked against every non-deleted row; so an existing
                ' non-product "Shoes" does not block a product-based "Shoes", but any non-deleted
                ' "Shoes" blocks a non-product one.
                rsCategory = Conn.Execute("Select Category_Name1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and IsProduct=1")
            Else
                rsCategory = Conn.Execute("Select Category_Name1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N'")
            End If
            If Not rsCategory.EOF Then
                MsgBox("Category Name already Exists,Please enter different Category Name", MsgBoxStyle.Information, AppTitle)
                ' Leaves rsCategory open on the duplicate result; the State check at the start of
                ' the next database step closes it.
                Exit Sub
            End If
            rsCategory.Close()

            ' Reopened over the whole table with a dynamic cursor and optimistic locking so that
            ' AddNew and Update can write the new row.
            rsCategory.Open("Select * from Product_Categories_Level1", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsCategory.AddNew()
            rsCategory.Fields("Category_Id1").Value = iUID
            rsCategory.Fields("Category_Name1").Value = getStringValue(txtCategoryName.Text, True)
            LastAdded = getStringValue(txtCategoryName.Text, True)
            rsCategory.Fields("Description1").Value = getStringValue(txtCategoryDescription.Text, True)
            rsCategory.Fields("IsProduct").Value = IIf(chkProductBased.Checked = True, 1, 0)
            rsCategory.Fields("CreatedBy").Value = gUserID
            ' On insert, the Created and Modified fields get the same user and local time;
            ' UpdateRecord later changes only the Modified pair.
            rsCategory.Fields("CreatedDateTime").Value = Now
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now
            rsCategory.Fields("Br_Code").Value = gBranchCode
            rsCategory.Fields("PopUpMsg").Value = getStringValue(txtDefaultPopUpMsg.Text, True)
            rsCategory.Fields("BackColor").Value = cmbBackColor.Text
            rsCategory.Fields("ForeColor").Value = cmbForeColor.Text
            rsCategory.Fields("DoNotApplyDiscount").Value = IIf(chkNoOverallDiscount.Checked = True, 1, 0)
            rsCategory.Update()
            rsCategory.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try


    End Sub

    ''' <summary>
    ''' Same duplicate check as AddNewRecord, but excluding this category's own id so that saving an
    ''' unchanged name does not match itself.
    ''' </summary>
    Private Sub UpdateRecord()
        Try
            If rsCategory.State = ADODB.ObjectStateEnum.adStateOpen Then rsCategory.Close()
            If chkProductBased.Checked = True Then
                rsCategory = Conn.Execute("Select Category_Name1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and IsProduct=1 and category_Id1<>" & Val(SelectedCategoryCode))
            Else
                rsCategory = Conn.Execute("Select Category_Name1 from Product_Categories_Level1 where Category_Name1='" & FixQuotes(txtCategoryName.Text) & "' and Is_Deleted='N' and category_Id1<>" & Val(SelectedCategoryCode))
            End If
            If Not rsCategory.EOF Then
                MsgBox("Category Name already Exists,Please enter different Category Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub

            End If
            rsCategory.Close()

            ' Opens only the selected row; the field assignments that follow edit that current
            ' row, and Update writes them back.
            rsCategory.Open("Select * from Product_Categories_Level1 where Category_Id1=" & Val(SelectedCategoryCode), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


            rsCategory.Fields("Category_Name1").Value = getStringValue(txtCategoryName.Text, True)
            rsCategory.Fields("Description1").Value = getStringValue(txtCategoryDescription.Text, True)
            rsCategory.Fields("IsProduct").Value = IIf(chkProductBased.Checked = True, 1, 0)
            rsCategory.Fields("ModifiedBy").Value = gUserID
            rsCategory.Fields("ModifiedDateTime").Value = Now
            ' Br_Code is rewritten with the current branch on every update, not just on insert.
            rsCategory.Fields("Br_Code").Value = gBranchCode
            rsCategory.Fields("PopUpMsg").Value = getStringValue(txtDefaultPopUpMsg.Text, True)
            rsCategory.Fields("BackColor").Value = cmbBackColor.Text
            rsCategory.Fields("ForeColor").Value = cmbForeColor.Text
            rsCategory.Fields("DoNotApplyDiscount").Value = IIf(chkNoOverallDiscount.Checked = True, 1, 0)

            rsCategory.Update()
            rsCategory.Close()

            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Starts as True and returns False at the first failed check, so the junk-data check runs only
    ''' once the not-null check has passed.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True

        If Vldn_CheckNotNull(Me.txtCategoryName, "Category Name") = False Then
            ValidateForm = False
            Exit Function
        Else
            If Vldn_JnkData("Name", "Category Name", Me.txtCategoryName.Text, Me.txtCategoryName) = False Then
                ValidateForm = False
                Exit Function
            Else
            End If
        End If

    End Function

    Private Sub frmProductCategories1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Puts the cursor in the name box each time the form is activated, not only on first
        ' display.
        txtCategoryName.Select()
    End Sub

    ''' <summary>
    ''' Handles both combo boxes, so a change in either one reapplies both colours, taking the combo
    ''' text as a colour name for Color.FromName; an empty combo leaves its colour as it was.
    ''' </summary>
    Private Sub cmbBackColor_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBackColor.SelectedValueChanged, cmbForeColor.SelectedValueChanged
        If cmbBackColor.Text <> "" Then
            GroupBox1.BackColor = System.Drawing.Color.FromName(cmbBackColor.Text)
        End If
        If cmbForeColor.Text <> "" Then
            GroupBox1.ForeColor = System.Drawing.Color.FromName(cmbForeColor.Text)
        End If
        Dim C As Control

        ' Labels are recoloured on every change while cmbForeColor has an entry.
        For Each C In Me.GroupBox1.Controls
            If TypeOf (C) Is Label AndAlso cmbForeColor.Text <> "" Then
                C.ForeColor = System.Drawing.Color.FromName(cmbForeColor.Text)
            End If
        Next
    End Sub
End Class
