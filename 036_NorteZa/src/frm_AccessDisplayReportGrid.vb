Imports System.Drawing.Printing

''' <summary>
''' Shows a report's rows in a grid before it is previewed or printed. The reports screen sets the
''' grid query (SqlString, key column first and an empty Sr.No column second), the report query
''' (ReportSql) and report file (ReportPath), and the e-mail settings when its Email button was used. Values, when
''' set, are the values both queries take, bound in order as @p0, @p1, ...
''' </summary>
Public Class frm_AccessDisplayReportGrid

    Public ShowTree As Boolean
    Public SqlString As String = ""
    Public SqlString1 As String = ""
    Public ReportSql As String = ""
    Public Values() As Object
    Public ReportPath As String = ""
    Public ReportLabel As String = ""
    Public ReportDisplay As String = ""
    Public ZoomPercentage As Integer
    Public EmailReport As String = ""
    Public EmailAddresses As String = ""
    Public ReportType As String = ""
    Public Paramater1 As String = ""
    Public DetailGridVisibilty As Boolean = True
    Public RefColumn As Integer
    Public Report_Ref As String = ""

    Private Sub frm_AccessDisplayReportGrid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
        Me.Text = ReportDisplay
        lblReportLabel.Text = ReportLabel
        If SqlString <> "" Then FillGrid_ColumnHeaders(SqlString, grdReport, Values)
        ' The detail grid lists the rows behind the report line chosen in the main grid.
        grdDetail.Visible = DetailGridVisibilty And SqlString1 <> ""
        ' With e-mail settings the report is exported to PDF and sent as soon as the form opens.
        If EmailReport <> "" Then
            Dim FileName As String = EmailReport & getstringvaluefordatetime()
            DisplayReportwithSubReport(ReportSql, ReportPath, "", "", "", "", Paramater1, ZoomPercentage, ShowTree, "", "", FileName, Values)
            Dim attfiles As New ArrayList
            attfiles.Add(Application.StartupPath & "\Export\" & FileName & ".pdf")
            GetEmailSettings()
            If sendemail(EmailAddresses, ReportDisplay, ReportLabel, attfiles, "", "", EmailReport) = "" Then
                MsgBox("Email sent Successfully", MsgBoxStyle.Information, AppTitle)
            End If
        End If
    End Sub

    Private Sub grdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdReport.Click
        If grdDetail.Visible And grdReport.Row >= 1 Then
            FillGrid_ColumnHeaders(SqlString1 & " and " & grdReport.Cols(RefColumn).Caption & "='" & FixQuotes(getStringValue(grdReport(grdReport.Row, RefColumn), True)) & "'", grdDetail)
        End If
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        DisplayReportwithSubReport(ReportSql, ReportPath, "", "", "", "", Paramater1, ZoomPercentage, ShowTree, , , , Values)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PrintReporttoPrinter_DisplayParameters(ReportSql, ReportPath, New PrinterSettings().PrinterName, 1, Paramater1, Values)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
