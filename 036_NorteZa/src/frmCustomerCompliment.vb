''' <summary>
''' A dialog that adds or edits one row of CustomerComplimentList, chosen by the public Mode and
''' SelectedUnit fields, which the caller sets before the form loads. On load the day and month
''' lists are filled, then the text boxes are cleared for Add or the row is read into the controls
''' for Modify. Save runs ValidateForm, then inserts or updates the row. Both save paths first query
''' for a clashing title and reuse the shared recordset for that check and for the write, closing it
''' between steps. Day and month are kept together as "DD/MM" text in DisplayDateForEveryYear.
''' </summary>
Public Class frmCustomerCompliment
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only "Add" and "Modify" are acted on; any other value leaves the controls as they are on
    ''' load and makes Save do nothing.
    ''' </summary>
    Public Mode As String 'Add or Modify
    ''' <summary>
    ''' Holds the ComplimentID of the row being edited; Val turns it into a number for the queries,
    ''' so non-numeric text becomes 0.
    ''' </summary>
    Public SelectedUnit As String
    ''' <summary>
    ''' Shared by the load and save routines, and each one closes it if it is still open before
    ''' reusing it.
    ''' </summary>
    Dim rsCompliment As New ADODB.Recordset

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmUnitOfMeasure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call prcSetColours(Me)
        ' A blank first entry lets the display date be left unset; ValidateForm then requires day
        ' and month to be both set or both blank.
        Me.CmbDay.Items.Add("")
        Me.cmbMonth.Items.Add("")
        ' Days run "01" to "31" and months "01" to "12", since only i below 13 is added to the
        ' month list; i = 7 gives "07".
        For i As Integer = 1 To 31
            Me.CmbDay.Items.Add(Format(i, "00"))
            If i < 13 Then
                Me.cmbMonth.Items.Add(Format(i, "00"))
            End If
        Next
        If Mode = "Add" Then
            Call intialiseAdd()
        ElseIf Mode = "Modify" Then
            Call FillRecord()
        End If
    End Sub

    Private Sub FillRecord()
        If rsCompliment.State = ADODB.ObjectStateEnum.adStateOpen Then rsCompliment.Close()
        rsCompliment.Open("Select * from CustomerComplimentList where ComplimentID=" & Val(SelectedUnit) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsCompliment.EOF = False Then
            Me.txtComplimetTitle.Text = rsCompliment.Fields("ComplimentTitle").Value
            Me.txtDescription.Text = rsCompliment.Fields("ComplimentaryNotes").Value
            ' A stored "05/11" splits into day "05" (characters 1 to 2) and month "11" (characters
            ' 4 to 5), skipping the slash.
            If rsCompliment.Fields("DisplayDateForEveryYear").Value Is System.DBNull.Value = False Then
                Me.CmbDay.Text = Mid(rsCompliment.Fields("DisplayDateForEveryYear").Value, 1, 2)
                Me.cmbMonth.Text = Mid(rsCompliment.Fields("DisplayDateForEveryYear").Value, 4, 2)
            End If
            ' BirthDay is written as 1 or 0 by the save routines and read back here as a checkbox
            ' state.
            Me.chkBirthDay.Checked = IIf(rsCompliment.Fields("BirthDay").Value, True, False)
        End If
    End Sub

    Private Sub intialiseAdd()
        For Each ctl As Control In Me.GroupBox1.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
            End If
        Next
        Me.txtComplimetTitle.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Mode = "Add" Then
            If ValidateForm() Then AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() Then UpdateRecord()
        End If
    End Sub

    Private Sub AddNewRecord()
        Try
            If rsCompliment.State = ADODB.ObjectStateEnum.adStateOpen Then rsCompliment.Close()
            ' A title already in the table stops the insert with a message, and the form stays
            ' open.
            rsCompliment = Conn.Execute("Select ComplimentTitle from CustomerComplimentList where ComplimentTitle='" & FixQuotes(Me.txtComplimetTitle.Text) & "'")
            If rsCompliment.EOF = False Then
                MsgBox("Compliment Title already Exists,Please enter different Compliment Title", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCompliment.Close()
            rsCompliment.Open("Select * from CustomerComplimentList", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Call rsCompliment.AddNew()
            rsCompliment.Fields("ComplimentTitle").Value = Me.txtComplimetTitle.Text
            rsCompliment.Fields("ComplimentaryNotes").Value = Me.txtDescription.Text
            ' ValidateForm has already ensured the month is set whenever the day is, so this
            ' yields "DD/MM"; with no day the field is not set on the new row.
            If Len(CmbDay.Text) > 0 Then rsCompliment.Fields("DisplayDateForEveryYear").Value = Me.CmbDay.Text & "/" & Me.cmbMonth.Text
            rsCompliment.Fields("BirthDay").Value = IIf(chkBirthDay.Checked = True, 1, 0)
            rsCompliment.Update()
            rsCompliment.Close()
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub UpdateRecord()
        Try
            If rsCompliment.State = ADODB.ObjectStateEnum.adStateOpen Then rsCompliment.Close()
            ' Leaving out the row's own ID means keeping its current title is not reported as a
            ' duplicate.
            rsCompliment = Conn.Execute("Select ComplimentTitle from CustomerComplimentList where ComplimentTitle='" & FixQuotes(Me.txtComplimetTitle.Text) & "'and ComplimentID<>" & Val(SelectedUnit))
            If rsCompliment.EOF = False Then
                MsgBox("Compliment Title already Exists,Please enter different Compliment Title", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            rsCompliment.Close()
            rsCompliment.Open("Select * from CustomerComplimentList where ComplimentID=" & Val(SelectedUnit), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsCompliment.Fields("ComplimentTitle").Value = Me.txtComplimetTitle.Text
            rsCompliment.Fields("ComplimentaryNotes").Value = Me.txtDescription.Text
            ' Unlike an insert, clearing the day here resets a previously stored date to DBNull.
            If Len(CmbDay.Text) > 0 Then rsCompliment.Fields("DisplayDateForEveryYear").Value = Me.CmbDay.Text & "/" & Me.cmbMonth.Text Else rsCompliment.Fields("DisplayDateForEveryYear").Value = System.DBNull.Value
            rsCompliment.Fields("BirthDay").Value = IIf(chkBirthDay.Checked = True, 1, 0)
            rsCompliment.Update()
            rsCompliment.Close()
            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at the first check that fails, and the checks that fail here show their own
    ''' message.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        If Not Vldn_CheckNotNull(Me.txtComplimetTitle, "Compliment Title") Then
            ValidateForm = False : Exit Function
        End If
        If Not Vldn_CheckNotNull(Me.txtDescription, "Description") Then
            ValidateForm = False : Exit Function
        End If

        If Len(CmbDay.Text) > 0 Then
            If Len(cmbMonth.Text) = 0 Then
                MsgBox("Please select the Month", MsgBoxStyle.Information, AppTitle)
                ValidateForm = False : Exit Function
            End If
        End If
        If Len(cmbMonth.Text) > 0 Then
            If Len(CmbDay.Text) = 0 Then
                MsgBox("Please select the Day", MsgBoxStyle.Information, AppTitle)
                ValidateForm = False : Exit Function
            End If
        End If
        If Me.chkBirthDay.Checked Then
            Dim rs As New ADODB.Recordset
            ' Only the first row returned with BirthDay set is compared.
            rs = FetchRs("Select ComplimentID,ComplimentTitle from CustomerComplimentList where BirthDay=1")
            If Not rs.EOF Then
                ' When that row is the one being edited, the check passes, so re-saving the
                ' birthday compliment is allowed.
                If rs.Fields("ComplimentID").Value <> SelectedUnit Then
                    MsgBox("Already Birthday is checked for " & rs.Fields("ComplimentTitle").Value, MsgBoxStyle.Information, AppTitle)
                    rs.Close()
                    ValidateForm = False : Exit Function
                End If
            End If
            rs.Close()
        End If

    End Function

    ''' <summary>
    ''' Puts the cursor back in the title box each time the form becomes active.
    ''' </summary>
    Private Sub frmUnitOfMeasure_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.txtComplimetTitle.Focus()
    End Sub
End Class
