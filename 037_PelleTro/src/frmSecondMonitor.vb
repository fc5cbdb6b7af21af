' Drives a customer-facing second screen that mirrors the current sale and rotates promotions.
' Timer1 copies the shared sale table, total and header text into the grid and labels on each
' tick, swallowing any error. Load reads the running promotions once, from the local or the
' head-office database, and sets Timer2's period. Timer2 then shows one promotion per tick, as a
' scaled image or, failing that, its description.
Imports System.Drawing.Bitmap
Imports C1.Win.C1FlexGrid
Public Class frmSecondMonitor

    Dim dt As DataTable
    Dim i As Int32

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try
            'make sure the grid is filled
            SetFormColors(Me)
            If dtSecondMonitorData IsNot Nothing Then grdSales.DataSource = dtSecondMonitorData
            ' Moves the selection to the last row so the newest line is marked; row 0 is the
            ' header, so this needs at least one data row.
            If grdSales.Rows.Count > 1 Then grdSales.RowSel = grdSales.Rows.Count - 1

            grdSales.Cols(1).Width = 75
            grdSales.Cols(2).Width = 200
            grdSales.Cols(3).Width = 75

            lblProductsNett.Text = SecondMonitor_Total
            lblMsg.Text = SecondMonitor_HeaderText
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmSecondMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'check if we need delay
        If SecondMonitorPromoDelay > 0 Then Timer2.Interval = SecondMonitorPromoDelay * 1000

        If Not HasResilience Then
            dt = LoadDataTable("GETRUNNINGPROMOS_DISPLAY ")
        Else
            dt = LoadDataTable_otherdb("GETRUNNINGPROMOS_DISPLAY ", HODBSETTINGS)
        End If
    End Sub

    'show the next promo
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If dt.Rows.Count > 0 Then

            ' Wraps the index to the first promotion, e.g. with 3 rows i goes 0, 1, 2, then back
            ' to 0.
            If i + 1 > dt.Rows.Count Then
                i = 0
            End If

            'loop through and reload
            If getStringValue(dt.Rows(i)("MarketingImagePath"), True) <> "" Then

                'load the image
                picPromo.BringToFront()
                lblPromoInfo.SendToBack()
                lblPromoInfo.Visible = False
                picPromo.Visible = True
                Try
                    ' The Using block disposes the file image once it has been copied into a
                    ' resized Bitmap.
                    Using bmpReadImage As Image = Image.FromFile(dt.Rows(i)("MarketingImagePath"))
                        Dim picHeight As Int32
                        ' Caps the width at the box width and never enlarges a small image.
                        Dim picWidth As Int32 = IIf(picPromo.Width > bmpReadImage.Width, bmpReadImage.Width, picPromo.Width)

                        ' Keeps the aspect ratio: an 800x600 image in a 400-wide box becomes
                        ' 400x300.
                        picHeight = CInt(bmpReadImage.Height / bmpReadImage.Width * picWidth)
                        Dim oldImage As Image = picPromo.Image
                        picPromo.Image = New Bitmap(bmpReadImage, New Size(picWidth, picHeight))
                        ' The old image is disposed only after it is replaced, so the box never
                        ' shows a disposed image.
                        If oldImage IsNot Nothing Then oldImage.Dispose()
                    End Using
                Catch ex As Exception
                    ' A missing or unreadable image file falls back to the text description.
                    lblPromoInfo.Visible = True
                    picPromo.Visible = False
                    picPromo.SendToBack()
                    lblPromoInfo.BringToFront()
                    lblPromoInfo.Text = getStringValue(dt.Rows(i)("MarketingDescription"), True)
                End Try

            Else
                lblPromoInfo.Visible = True
                picPromo.Visible = False
                picPromo.SendToBack()
                lblPromoInfo.BringToFront()
                lblPromoInfo.Text = getStringValue(dt.Rows(i)("MarketingDescription"), True)
            End If

            'move counter
            i = i + 1
        End If

    End Sub
End Class
