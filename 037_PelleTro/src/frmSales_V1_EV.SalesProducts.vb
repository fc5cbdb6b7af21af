' Packs the sales grid's rows into delimited global strings and locks the form's inputs.
' GetSalesProducts reads grdSales from row 1 onward and joins columns 0, 2, 3 and 5 with "¬~" into
' four globals. DeactivateButtons disables the buttons on the form, Panel1 and Panel2, plus
' several input controls and panels.
Imports System
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports ECRUtilATLLib
Imports CoreLabs.CoreOPOS
Imports System.Windows

Partial Public Class frmSales_V1_EV
    Inherits System.Windows.Forms.Form

#Region "Sub Routines"
    Private Sub GetSalesProducts()
        Dim iIndex As Integer
        Dim strCentralCode As String = ""
        Dim strProductCode As String = ""
        Dim strProductDesc As String = ""
        Dim strQty As String = ""

        ' All globals are cleared first, so with no data rows they stay empty; gDeliveryQty is
        ' reset but not rebuilt here.
        gSalesCentralCode = ""
        gSalesProductCode = ""
        gSalesDescription = ""
        gSalesQty = ""
        gDeliveryQty = ""
        ' Starts at row 1, so row 0 is never read. Two data rows with central codes A and B give
        ' "A¬~B".
        For iIndex = 1 To grdSales.Rows.Count - 1
            If iIndex = 1 Then
                strCentralCode = grdSales(iIndex, 0)
                ' A DBNull product code becomes an empty entry, which keeps the positions in the
                ' four lists aligned.
                strProductCode = IIf(IsDBNull(grdSales(iIndex, 2)) = True, "", grdSales(iIndex, 2))
                strProductDesc = grdSales(iIndex, 3)
                strQty = grdSales(iIndex, 5)
            Else
                strCentralCode = strCentralCode & "¬~" & grdSales(iIndex, 0)
                strProductCode = strProductCode & "¬~" & IIf(IsDBNull(grdSales(iIndex, 2)) = True, "", grdSales(iIndex, 2))
                strProductDesc = strProductDesc & "¬~" & grdSales(iIndex, 3)
                strQty = strQty & "¬~" & grdSales(iIndex, 5)
            End If
        Next
        gSalesCentralCode = strCentralCode
        gSalesProductCode = strProductCode
        gSalesDescription = strProductDesc
        gSalesQty = strQty
    End Sub

    Private Sub DeactivateButtons()
        Dim Ctl As Control
        ' Me.Controls holds only the form's direct children, so buttons inside panels need the
        ' separate loops below.
        For Each Ctl In Me.Controls
            If TypeOf Ctl Is Button Then
                Ctl.Enabled = False
            End If
        Next
        For Each Ctl In Panel2.Controls
            If TypeOf Ctl Is Button Then
                Ctl.Enabled = False
            End If
        Next

        For Each Ctl In Panel1.Controls
            If TypeOf Ctl Is Button Then
                Ctl.Enabled = False
            End If
        Next
        txtProductCode.Enabled = False
        cmbTypeOfCustomer.Enabled = False
        pnl_Products1.Enabled = False
        pnlCategory_1.Enabled = False
        pnl_SubCategory1.Enabled = False
        Panel4.Enabled = False
    End Sub


#End Region

End Class
