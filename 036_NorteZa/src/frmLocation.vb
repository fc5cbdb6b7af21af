' Adds or edits one row of Locations_Master, choosing the path from the Mode string that the
' caller sets before the form is shown. In Modify mode, Load fills the controls from the row whose
' Location_Code is SelectedID. Save validates the code and then inserts or updates that row. Only
' one location may be the shop floor, so saving with that box checked can first set every row's
' ShopFloor to 'N' inside a transaction. All methods share the recordset field rsLocation, and
' each closes it before opening it again.
Option Strict Off
Option Explicit On
Public Class frmLocation
    ''' <summary>
    ''' Expected to be "Add" or "Modify". With any other value, Load fills nothing and Save does
    ''' nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Location_Code of the row that Modify mode loads and updates. It is not read in Add mode.
    ''' </summary>
    Public SelectedID As String
    Dim rsLocation As New ADODB.Recordset


    Private Sub frmLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If GetBranchCodeDefined returns False, the form is neither coloured nor filled.
        If GetBranchCodeDefined() = False Then Exit Sub
        prcSetColours(Me)
        If Mode = "Add" Then
            intialiseAdd()
        ElseIf Mode = "Modify" Then
            FillRecord()
            ' The code is the key that UpdateRecord finds through SelectedID, so it cannot be
            ' edited here.
            txtLocationCode.Enabled = False
        End If
    End Sub
    Private Sub FillRecord()
        If rsLocation.State = ADODB.ObjectStateEnum.adStateOpen Then rsLocation.Close()
        rsLocation.Open("Select * from Locations_Master where Location_Code='" & FixQuotes(SelectedID) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsLocation.EOF Then
            txtLocationCode.Text = rsLocation.Fields("Location_Code").Value
            txtDescription.Text = rsLocation.Fields("Description").Value
            ' ShopFloor is stored as "Y"/"N" text. The other two flags are saved as 1/0 and read
            ' back by comparing them with True.
            chkShopFloor.Checked = IIf(rsLocation.Fields("ShopFloor").Value = "Y", True, False)
            chkExternalBranch.Checked = IIf(rsLocation.Fields("ExternalBranch").Value = True, True, False)
            chkServiceLocation.Checked = IIf(rsLocation.Fields("ServiceLocation").Value = True, True, False)
        End If
        rsLocation.Close()
    End Sub

    Private Sub intialiseAdd()
        ' Only TextBoxes placed directly in GroupBox1 are cleared. The check boxes keep their
        ' designer state.
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is TextBox Then ctrl.Text = ""
        Next
        txtLocationCode.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Both modes run the same validation, and only the save routine differs.
        If Mode = "Add" Then
            If ValidateForm() = True Then
                AddNewRecord()
            End If

        ElseIf Mode = "Modify" Then

            If ValidateForm() = True Then
                UpdateRecord()
            End If
        End If

    End Sub

    Private Sub AddNewRecord()
        Dim inTrans As Boolean = False
        Try
            If rsLocation.State = ADODB.ObjectStateEnum.adStateOpen Then rsLocation.Close()
            ' Checks for a duplicate before inserting. If the code is found, the form stays open
            ' so the user can change it.
            rsLocation = Conn.Execute("Select Location_Code from Locations_Master where Location_Code='" & FixQuotes(txtLocationCode.Text) & "'")
            If Not rsLocation.EOF Then
                MsgBox("Location Code already Exists,Please enter different Location Code", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            Else
                rsLocation.Close()
            End If

            If rsLocation.State = ADODB.ObjectStateEnum.adStateOpen Then rsLocation.Close()
            If chkShopFloor.Checked = True Then
                rsLocation = FetchRs("Select Location_Code from Locations_Master where  ShopFloor='Y'")
                If Not rsLocation.EOF Then
                    If MsgBox("Shop Floor Location is already selected which is " & rsLocation.Fields(0).Value & ", Are you sure you want to overwrite the previous Location", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        ' A transaction is started only when an existing shop floor row must be
                        ' cleared. Otherwise the insert runs without one.
                        Conn.BeginTrans()
                        inTrans = True
                        ' Clears the flag on every row, and the new row below gets 'Y'. For
                        ' example, if A is the shop floor and B is added checked and confirmed, A
                        ' becomes 'N' and B becomes 'Y' in one transaction.
                        Conn.Execute("Update Locations_Master set ShopFloor='N'")
                    End If
                End If
                rsLocation.Close()
            End If
            ' Opens the whole table only to get an updatable cursor for AddNew.
            rsLocation.Open("Select * from Locations_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLocation.AddNew()
            rsLocation.Fields("Location_Code").Value = txtLocationCode.Text
            rsLocation.Fields("Description").Value = txtDescription.Text
            rsLocation.Fields("ShopFloor").Value = IIf(chkShopFloor.Checked = True, "Y", "N")
            rsLocation.Fields("CreatedBy").Value = gUserID
            rsLocation.Fields("CreatedDateTime").Value = Now
            rsLocation.Fields("ModifiedBy").Value = gUserID
            rsLocation.Fields("ModifiedDateTime").Value = Now
            rsLocation.Fields("ExternalBranch").Value = IIf(chkExternalBranch.Checked = True, 1, 0)
            rsLocation.Fields("ServiceLocation").Value = IIf(chkServiceLocation.Checked = True, 1, 0)
            rsLocation.Fields("Br_Code").Value = gBranchCode
            rsLocation.Update()
            If inTrans Then Conn.CommitTrans()
            ' Reset after the commit so that a later error in the Catch block does not roll back
            ' work that is already committed.
            inTrans = False
            rsLocation.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            ' Undoes the ShopFloor clearing when the insert fails, so the old shop floor row is
            ' kept.
            If inTrans Then Conn.RollbackTrans()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateRecord()
        Dim inTrans As Boolean = False
        Try
            If rsLocation.State = ADODB.ObjectStateEnum.adStateOpen Then rsLocation.Close()
            If chkShopFloor.Checked = True Then
                ' Excludes this row's own code, so saving the current shop floor location again
                ' does not prompt.
                rsLocation = FetchRs("Select Location_Code from Locations_Master where Location_Code<>'" & FixQuotes(txtLocationCode.Text) & "' and ShopFloor='Y'")
                If Not rsLocation.EOF Then
                    If MsgBox("Shop Floor Location is already selected which is " & rsLocation.Fields(0).Value & ", Are you sure you want to overwrite the previous Location", MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        Conn.BeginTrans()
                        inTrans = True
                        Conn.Execute("Update Locations_Master set ShopFloor='N'")
                    End If
                End If
                rsLocation.Close()
            End If
            ' Reopens the row by SelectedID. Location_Code is never written here, so the key stays
            ' the same.
            rsLocation.Open("Select * from Locations_master where Location_Code='" & FixQuotes(SelectedID) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsLocation.Fields("Description").Value = txtDescription.Text
            rsLocation.Fields("ShopFloor").Value = IIf(chkShopFloor.Checked = True, "Y", "N")
            rsLocation.Fields("ModifiedBy").Value = gUserID
            rsLocation.Fields("ModifiedDateTime").Value = Now
            rsLocation.Fields("ExternalBranch").Value = IIf(chkExternalBranch.Checked = True, 1, 0)
            rsLocation.Fields("Br_Code").Value = gBranchCode
            rsLocation.Fields("ServiceLocation").Value = IIf(chkServiceLocation.Checked = True, 1, 0)
            rsLocation.Update()
            If inTrans Then Conn.CommitTrans()
            inTrans = False
            rsLocation.Close()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            If inTrans Then Conn.RollbackTrans()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Function ValidateForm() As Boolean
        ' Defaults to True. The first check that fails sets False and exits, so later checks are
        ' skipped.
        ValidateForm = True
        If Not Vldn_CheckNotNull(txtLocationCode, "Location Code") Then
            ValidateForm = False
            Exit Function
        End If
        ' Reached only when the code is not empty.
        If Not Vldn_JnkData("Name", "Location Code", txtLocationCode.Text, txtLocationCode) Then
            ValidateForm = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Puts focus back on the code box each time the form is activated.
    ''' </summary>
    Private Sub frmUnitOfMeasure_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtLocationCode.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
