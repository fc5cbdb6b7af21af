Imports System.Data.SqlClient

''' <summary>
''' One list screen for every short list kept in General_ReasonList (sizes, colours, fittings,
''' discount reasons, rooms, petty cash reasons...). The caller sets TableLinked to the list's name
''' before Show; only rows whose TableLinkedTo equals it are listed, added, changed or deleted.
''' </summary>
Public Class frmGeneralReasonList

    Public TableLinked As String

    Private Sub frmGeneralReasonList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        Me.Text = TableLinked
        lblCaption.Text = TableLinked
        FillReasons()
    End Sub

    Private Function RunCommand(ByVal cmd As SqlCommand, ByVal ReadRows As Boolean) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(sqlstr)
            con.Open()
            cmd.Connection = con
            If ReadRows Then
                Dim da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            Else
                cmd.ExecuteNonQuery()
            End If
        End Using
        Return dt
    End Function

    Private Sub FillReasons()
        Dim cmd As New SqlCommand("Select ReasonID,'' as SrNo,Reason from General_ReasonList where TableLinkedTo=@TableLinked order by Reason")
        cmd.Parameters.AddWithValue("@TableLinked", TableLinked)
        Dim dt As DataTable = RunCommand(cmd, True)
        grdReasonList.Clear()
        grdReasonList.Cols.Count = 3
        grdReasonList.Rows.Count = 1
        grdReasonList.Cols(0).Visible = False
        grdReasonList.Cols(1).Caption = "Sr.No."
        grdReasonList.Cols(1).Width = 50
        grdReasonList.Cols(2).Caption = TableLinked
        For i As Integer = 0 To dt.Rows.Count - 1
            grdReasonList.Rows.Add()
            grdReasonList(i + 1, 0) = dt.Rows(i)("ReasonID")
            grdReasonList(i + 1, 1) = i + 1
            grdReasonList(i + 1, 2) = dt.Rows(i)("Reason")
        Next
        txtReason.Text = ""
    End Sub

    Private Function ReasonExists(ByVal Reason As String, ByVal ExceptID As Long) As Boolean
        Dim cmd As New SqlCommand("Select ReasonID from General_ReasonList where TableLinkedTo=@TableLinked and Reason=@Reason and ReasonID<>@ReasonID")
        cmd.Parameters.AddWithValue("@TableLinked", TableLinked)
        cmd.Parameters.AddWithValue("@Reason", Reason)
        cmd.Parameters.AddWithValue("@ReasonID", ExceptID)
        Return RunCommand(cmd, True).Rows.Count > 0
    End Function

    Private Function SelectedReasonID() As Long
        If grdReasonList.Row < grdReasonList.Rows.Fixed Then Return 0
        If Len(grdReasonList(grdReasonList.Row, 0)) = 0 Then Return 0
        Return CLng(grdReasonList(grdReasonList.Row, 0))
    End Function

    Private Sub grdReasonList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdReasonList.Click
        If SelectedReasonID() > 0 Then txtReason.Text = grdReasonList(grdReasonList.Row, 2)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Trim(txtReason.Text) = "" Then
            MsgBox("Please enter the Description", MsgBoxStyle.Information, AppTitle)
            txtReason.Focus()
            Exit Sub
        End If
        If ReasonExists(Trim(txtReason.Text), 0) Then
            MsgBox("This Description exists already", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("Insert into General_ReasonList(Reason,TableLinkedTo) values (@Reason,@TableLinked)")
        cmd.Parameters.AddWithValue("@Reason", Trim(txtReason.Text))
        cmd.Parameters.AddWithValue("@TableLinked", TableLinked)
        RunCommand(cmd, False)
        FillReasons()
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Dim ReasonID As Long = SelectedReasonID()
        If ReasonID = 0 Then
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Trim(txtReason.Text) = "" Then
            MsgBox("Please enter the Description", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If ReasonExists(Trim(txtReason.Text), ReasonID) Then
            MsgBox("This Description exists already", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("Update General_ReasonList set Reason=@Reason where ReasonID=@ReasonID and TableLinkedTo=@TableLinked")
        cmd.Parameters.AddWithValue("@Reason", Trim(txtReason.Text))
        cmd.Parameters.AddWithValue("@ReasonID", ReasonID)
        cmd.Parameters.AddWithValue("@TableLinked", TableLinked)
        RunCommand(cmd, False)
        FillReasons()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim ReasonID As Long = SelectedReasonID()
        If ReasonID = 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            Dim cmd As New SqlCommand("Delete from General_ReasonList where ReasonID=@ReasonID and TableLinkedTo=@TableLinked")
            cmd.Parameters.AddWithValue("@ReasonID", ReasonID)
            cmd.Parameters.AddWithValue("@TableLinked", TableLinked)
            RunCommand(cmd, False)
            FillReasons()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
