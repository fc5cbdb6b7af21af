' Maintains the ComplimentaryReasons table through a list and a text box. Loading opens the shared
' connection if needed and fills the list. Select puts a reason in the text box and stores its ID
' in SelectedID, so the next Add renames that row instead of inserting one. Add then clears
' SelectedID and reloads the list.
Option Strict Off
Option Explicit On
Imports ADODB
Public Class frmComplimentReasons
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While 0, cmdAdd's lookup by ID finds no row (unless one has ID 0), so a new row is inserted.
    ''' </summary>
    Dim SelectedID As Integer = 0
    Public ConnectionStr As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Len(Trim(txtReason.Text)) = 0 Then
            MsgBox("Please enter reason", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, AppTitle)
            txtReason.Focus()
            Exit Sub
        End If

        Dim Rs As New Recordset
        ' The duplicate check skips the row being edited, so saving a selected reason unchanged is
        ' not rejected.
        Rs = FetchRs("Select * from ComplimentaryReasons where Reason='" & FixQuotes(txtReason.Text) & "' and ComplimentID<>" & SelectedID)
        If Not Rs.EOF Then
            MsgBox("Reason already exists,please enter a different reason", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            txtReason.Select()
            Rs.Close()
            Exit Sub
        End If
        Rs.Close()
        Rs = FetchRs("Select * from ComplimentaryReasons where ComplimentID=" & SelectedID)
        ' No row means insert; otherwise the selected row is overwritten in place.
        If Rs.EOF Then Rs.AddNew()
        Rs.Fields("Reason").Value = txtReason.Text
        Rs.Update()
        Rs.Close()
        txtReason.Text = ""
        SelectedID = 0
        LoadReasons()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstComplimentReasons.SelectedIndex = -1 Then
        Else
            ' Deletes by text, so every row with that reason goes; with nothing selected the list
            ' is only refreshed.
            Conn.Execute("Delete from ComplimentaryReasons where Reason='" & FixQuotes(lstComplimentReasons.SelectedItem) & "'")
        End If
        LoadReasons()
    End Sub


    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If lstComplimentReasons.SelectedIndex = -1 Then Exit Sub
        Dim Rs As New Recordset
        Rs = FetchRs("Select * from ComplimentaryReasons where Reason='" & FixQuotes(lstComplimentReasons.SelectedItem) & "'")
        If Not Rs.EOF Then
            ' Field 0 is read as the ID, so the table's first column must hold it.
            SelectedID = Rs.Fields(0).Value
            txtReason.Text = lstComplimentReasons.SelectedItem
        End If
        Rs.Close()
    End Sub

    Private Sub frmComplimentReasons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ConnectionStr must be set before the form loads if the shared connection is closed.
        If Conn.State = ObjectStateEnum.adStateClosed Then OpenConnection1(ConnectionStr)
        LoadReasons()
        txtReason.Focus()
    End Sub
    Private Sub LoadReasons()
        'procedure for listing the reasons
        lstComplimentReasons.Items.Clear()
        FillList1(lstComplimentReasons, "Select Reason from ComplimentaryReasons Order By Reason")
    End Sub

End Class
