' Adds or edits one row of the Unit_Of_Measure table through a single ADODB recordset. The caller
' sets Mode to "Add" or "Modify" and, for Modify, sets SelectedUnit to the row's Unit_Id before
' showing the form. On load, Add clears the text boxes, while Modify reads the row into them and
' locks the name box. Save validates the name and rejects one already held by another row whose
' Is_Deleted is 'N'. It then writes the fields with the user, timestamps and branch code and
' closes the form, and LastAdded keeps the name saved in Add mode.
Imports ADODB
Imports System.Resources
Imports System.Windows.Forms
Public Class frmUnitOfMeasure
    Public Mode As String
    Public SelectedUnit As String
    ''' <summary>
    ''' One recordset is reused by every query, so each method closes it if it is open before
    ''' reopening or replacing it.
    ''' </summary>
    Dim rsUnitOfMeasure As New Recordset
    Public LastAdded As String

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmUnitOfMeasure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When GetBranchCodeDefined returns False, load stops before the mode handling and before
        ' SetFormColors.
        If GetBranchCodeDefined() = False Then Exit Sub
        If Mode = "Add" Then
            intialiseAdd()

        ElseIf Mode = "Modify" Then
            FillRecord()
            ' The name cannot be edited in Modify mode, so UpdateRecord's duplicate check normally
            ' compares the row's own name against other rows.
            txtUnitName.Enabled = False

        End If
        SetFormColors(Me)
    End Sub

    Private Sub FillRecord()
        If rsUnitOfMeasure.State = ObjectStateEnum.adStateOpen Then rsUnitOfMeasure.Close()
        ' Val turns SelectedUnit into a number, so "12" gives 12 and text with no leading digits
        ' gives 0.
        rsUnitOfMeasure.Open("Select * from Unit_Of_Measure where Unit_Id=" & Val(SelectedUnit) & "", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' When no row matches, the text boxes keep whatever they already held.
        If rsUnitOfMeasure.EOF = False Then
            txtUnitName.Text = rsUnitOfMeasure.Fields("Unit_Name").Value
            txtDescription.Text = rsUnitOfMeasure.Fields("Description").Value

        End If
    End Sub

    Private Sub intialiseAdd()
        Dim chkControl As Control
        ' Only text boxes placed directly in GroupBox1 are cleared; boxes nested in other
        ' containers are not reached.
        For Each chkControl In GroupBox1.Controls
            If TypeOf chkControl Is TextBox Then chkControl.Text = ""
        Next
        txtUnitName.Focus()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() = True Then AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() = True Then UpdateRecord()
        End If
    End Sub
    Private Sub AddNewRecord()
        Try
            If rsUnitOfMeasure.State = ObjectStateEnum.adStateOpen Then rsUnitOfMeasure.Close()
            ' Execute replaces the recordset object with this result, which only counts rows whose
            ' Is_Deleted is 'N', so names on other rows may be reused.
            rsUnitOfMeasure = Conn.Execute("Select Unit_Name from Unit_Of_Measure where Unit_Name='" & FixQuotes(txtUnitName.Text) & "' and Is_Deleted='N'")
            If rsUnitOfMeasure.EOF = False Then
                MsgBox("Unit Name already Exists,Please enter different Unit Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            rsUnitOfMeasure.Close()
            ' The table is reopened with a dynamic, optimistic cursor so AddNew can append a row
            ' and Update can write it.
            rsUnitOfMeasure.Open("Select * from Unit_Of_Measure", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsUnitOfMeasure.AddNew()

            rsUnitOfMeasure.Fields("Unit_Name").Value = txtUnitName.Text
            LastAdded = txtUnitName.Text
            rsUnitOfMeasure.Fields("Description").Value = txtDescription.Text
            rsUnitOfMeasure.Fields("CreatedBy").Value = gUserID
            rsUnitOfMeasure.Fields("CreatedDateTime").Value = Now
            rsUnitOfMeasure.Fields("ModifiedBy").Value = gUserID
            rsUnitOfMeasure.Fields("ModifiedDateTime").Value = Now
            rsUnitOfMeasure.Fields("Br_Code").Value = gBranchCode

            rsUnitOfMeasure.Update()
            rsUnitOfMeasure.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()

        Catch
            ' Any error shows Err.Description and leaves the form open with the user's input
            ' intact.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)

        End Try
    End Sub
    Private Sub UpdateRecord()
        Try
            If rsUnitOfMeasure.State = ObjectStateEnum.adStateOpen Then rsUnitOfMeasure.Close()
            ' The Unit_Id filter excludes the row being edited, so saving it under its own name
            ' does not count as a duplicate.
            rsUnitOfMeasure = Conn.Execute("Select Unit_Name from Unit_Of_Measure where Unit_Name='" & FixQuotes(txtUnitName.Text) & "' and Is_Deleted='N' and Unit_Id<>" & Val(SelectedUnit))
            If rsUnitOfMeasure.EOF = False Then
                MsgBox("Unit Name already Exists,Please enter different Unit Name", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

            rsUnitOfMeasure.Close()
            rsUnitOfMeasure.Open("Select * from Unit_Of_Measure where Unit_Id=" & Val(SelectedUnit), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsUnitOfMeasure.Fields("Unit_Name").Value = txtUnitName.Text
            rsUnitOfMeasure.Fields("Description").Value = txtDescription.Text
            rsUnitOfMeasure.Fields("ModifiedBy").Value = gUserID
            rsUnitOfMeasure.Fields("ModifiedDateTime").Value = Now
            rsUnitOfMeasure.Fields("Br_Code").Value = gBranchCode

            rsUnitOfMeasure.Update()
            rsUnitOfMeasure.Close()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub
    Private Function ValidateForm() As Boolean
        ' The result starts True, and each failed check sets it to False and exits, so later
        ' checks run only when earlier ones pass.
        ValidateForm = True
        'Check Unit Name 
        If Vldn_CheckNotNull(txtUnitName, "Unit Name") = False Then ValidateForm = False : Exit Function
        If Vldn_JnkData("Name", "Unit Name", txtUnitName.Text, txtUnitName) = False Then ValidateForm = False : Exit Function
    End Function

    Private Sub frmUnitOfMeasure_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus returns to the name box every time the form is activated, not just on first load.
        txtUnitName.Focus()
    End Sub
End Class
