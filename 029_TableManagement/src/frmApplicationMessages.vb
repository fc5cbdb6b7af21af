' Maintains the ApplicationMessages table, where each row pairs a message text with the printer it
' is sent to. The form lists every message and fills a printer drop-down from the printers
' installed on the machine. cmdSelect loads a listed row into the edit fields. cmdAdd then saves
' either a new row or an update of the selected row. cmdDelete removes rows by their text.
' SelectedID carries the row being edited between these handlers, and each save or delete resets
' it to 0.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing

Public Class frmApplicationMessages
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the ApplicationID loaded by cmdSelect, or 0 when nothing is being edited; cmdAdd
    ''' appends a new row when no row has this ID.
    ''' </summary>
    Dim SelectedID As Integer = 0
    Public ConnectionStr As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Len(Trim(txtReason.Text)) = 0 Then
            MsgBox("Please enter Message", MsgBoxStyle.Information, AppTitle)
            txtReason.Focus()
            Exit Sub
        End If
        If Len(Trim(cmbPrinterName.Text)) = 0 Then
            MsgBox("Please select the printer where the message has to go", MsgBoxStyle.Information, AppTitle)
            cmbPrinterName.Focus()
            Exit Sub
        End If
        Dim rs As New ADODB.Recordset
        ' The duplicate check skips the row being edited. For example, re-saving row 5 with its
        ' own unchanged text is allowed, while the same text on any other row is refused.
        rs = FetchRs("Select * from ApplicationMessages where Message='" & FixQuotes(txtReason.Text) & "' and ApplicationID<>" & SelectedID)
        If rs.EOF = False Then
            MsgBox("Message already exists,please enter a different Message", MsgBoxStyle.Information, AppTitle)
            txtReason.Select()
            rs.Close()
            Exit Sub
        End If
        rs.Close()
        ' The same field assignments below serve both cases: they update the fetched row, or the
        ' row started by AddNew when no row matched.
        rs = FetchRs("Select * from ApplicationMessages where ApplicationID=" & SelectedID)
        If rs.EOF = True Then
            rs.AddNew()
        End If
        rs.Fields("Message").Value = txtReason.Text
        rs.Fields("Printer").Value = cmbPrinterName.Text
        rs.Update()
        rs.Close()
        ' Returns the form to new-entry state so the next save does not overwrite the row just
        ' written.
        txtReason.Text = ""
        cmbPrinterName.SelectedIndex = -1
        SelectedID = 0
        LoadReasons()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstApplicationMessages.SelectedIndex <> -1 Then
            ' Rows are matched by message text, not by ID, so every row holding that text is
            ' removed.
            Conn.Execute("Delete from ApplicationMessages where Message='" & FixQuotes(lstApplicationMessages.SelectedItem) & "'")
        End If
        LoadReasons()
        txtReason.Text = ""
        cmbPrinterName.SelectedIndex = -1
        SelectedID = 0
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        If lstApplicationMessages.SelectedIndex <> -1 Then
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select * from ApplicationMessages where Message='" & FixQuotes(lstApplicationMessages.SelectedItem) & "'")
            If rs.EOF = False Then
                ' The first column is taken as the ID, and cmdAdd compares it against
                ' ApplicationID.
                SelectedID = rs.Fields(0).Value
                txtReason.Text = lstApplicationMessages.SelectedItem
                cmbPrinterName.Text = rs.Fields("Printer").Value
            End If
            rs.Close()
        End If
    End Sub

    Private Sub frmApplicationMessages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        If Conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection1(ConnectionStr)
        End If
        LoadReasons()
        For i = 0 To PrinterSettings.InstalledPrinters.Count - 1
            cmbPrinterName.Items.Add(PrinterSettings.InstalledPrinters(i))
        Next
        txtReason.Focus()
    End Sub

    Private Sub LoadReasons()
        ' The list is cleared first so that a reload after a save or delete shows only the fresh
        ' query result.
        lstApplicationMessages.Items.Clear()
        FillList1(lstApplicationMessages, "Select Message from ApplicationMessages Order By Message")
    End Sub
End Class
