' Prints the messages chosen in ManageTables1 for one order, sending each message to the printer
' stored with it in ApplicationMessages. The caller sets ConnectionStr and OrderID before showing
' the form. Load opens the shared Conn if it is closed, and Closing closes it again.
Option Strict Off
Option Explicit On

Public Class frmApplicationMsgs_Printing
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public ConnectionStr As String
    Public OrderID As Integer
    Private Sub frmApplicationMsgs_Printing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Conn.State = ADODB.ObjectStateEnum.adStateClosed Then
            OpenConnection1(ConnectionStr)
        End If
    End Sub
    Private Sub cmdSendMsgs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSendMsgs.Click
        If Me.ManageTables1.SelectedMeassages <> "" Then
            ' The form stays disabled while the print calls run, which blocks a second click from
            ' printing twice.
            Me.Enabled = False
            Dim PrinterType As String
            Dim rs As New ADODB.Recordset
            Dim rs1 As New ADODB.Recordset
            rs = FetchRs("Select distinct Printer from ApplicationMessages where Message in (" & ManageTables1.SelectedMeassages1 & ") Order by Printer")
            If rs.EOF = False Then
                While rs.EOF = False
                    PrinterType = ""
                    ' For each distinct printer, this query fetches only the selected messages
                    ' routed to that printer.
                    rs1 = FetchRs("Select message from ApplicationMessages where Message in (" & ManageTables1.SelectedMeassages1 & ") and Printer='" & FixQuotes(rs.Fields("Printer").Value) & "'")
                    If rs1.EOF = False Then
                        While rs1.EOF = False
                            ' Joins the messages with line feeds; for example, "A" then "B" gives
                            ' "A" & vbLf & "B".
                            PrinterType = IIf(PrinterType = "", rs1.Fields("Message").Value, PrinterType & vbLf & rs1.Fields("Message").Value)
                            rs1.MoveNext()
                        End While
                        Dim RK As New Hospitality.Reports.HospReports
                        ' Makes one print call per printer, passing the joined text, the order's
                        ' view query and that printer's name.
                        RK.PrintOrderMessage(PrinterType, ConnectionStr, "", "Select * from View_KitchenMessages where OrderID=" & Me.OrderID, "crptKitchenMessages.rpt", False, 60, rs.Fields("Printer").Value)
                    End If
                    rs1.Close()
                    rs.MoveNext()
                End While
            End If
            rs.Close()
            Me.Enabled = True
        End If
        ' The form closes whether or not anything was selected or printed.
        Me.Close()
    End Sub

    Private Sub frmApplicationMsgs_Printing_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing Conn here means the next form's Load finds it closed and reopens it.
        If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn.Close()
        End If
    End Sub
End Class
