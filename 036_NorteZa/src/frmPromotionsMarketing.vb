''' <summary>
''' Maintains the promotion marketing list: a grid shows every saved entry, and the edit fields
''' save, delete or attach an image to an entry. The PromotionMarketingID field links the steps.
''' Clear resets it to 0, a grid double-click sets it from the chosen row's column 0, and save
''' passes it to Sp_PromotionMarketingList. Load runs clear before filling the grid, so the form
''' opens with empty fields and default dates.
''' </summary>
Public Class frmPromotionsMarketing
   Dim PromotionMarketingID As Int32
   Private Sub frmPromotionsMarketing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Call prcSetColours(Me)
      Call cmdClear_Click(Me, e)
      LoadData()
   End Sub
   Private Sub LoadData()
      ' Shrinking the grid to its header row drops every earlier data row before the count is set
      ' to 2 and FillGrid refills it.
      grdProductsList.Rows.Count = 1
      grdProductsList.Rows.Count = 2
         ' Column 0 holds PromotionMarketingID, which the double-click and delete handlers read
         ' back from the grid.
         FillGrid("Select PromotionMarketingID,'' as srno,MarketingName,MarketingDescription,DisplayFrom,DisplayTo,MarketingImagePath from PromotionMarketingList order by MarketingName", grdProductsList, True, False)
   End Sub
   Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
      If txtProductName.Text = "" Then
         MsgBox("Product name needs to entered", MsgBoxStyle.Information, AppTitle)
         txtProductName.Focus()
      ElseIf txtDescription.Text = "" And lblImagePath.Text = "" Then
         MsgBox("Either description needs to be entered or Image needs to be selected", MsgBoxStyle.Information, AppTitle)
         txtDescription.Focus()
      Else
         ' Text fields go through FixQuotes before being concatenated into the call. The scalar
         ' result decides success, and on success the form is cleared and the grid reloaded, which
         ' sets the ID back to 0.
         If ExcuteQry_SqlConn_Scalar("Sp_PromotionMarketingList " & PromotionMarketingID & ",'" & FixQuotes(txtProductName.Text) & "','" & FixQuotes(txtDescription.Text) & "','" & FormatDate(dtpFromDate.Value) & "','" & FormatDate(dtpToDate.Value) & "','" & FixQuotes(lblImagePath.Text) & "','" & gUserID & "'") Then
            MsgBox("Promotion Information updated successfully", MsgBoxStyle.Information, AppTitle)
            Call cmdClear_Click(Me, e)
            LoadData()
         Else
            MsgBox("Promotion Information didn't get updated", MsgBoxStyle.Information, AppTitle)
         End If
      End If
   End Sub

   Private Sub cmdSelectImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectImage.Click
      Try
         ImageDlg.Filter = "Images|*.jpg;*.gif;*.tif;*.png;*.bmp"
         If ImageDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso ImageDlg.FileName <> "" Then
            lblImagePath.Text = ImageDlg.FileName

            ' The previous image is disposed before the new file is loaded.
            ReleasePicture()
            PicProduct.Image = Image.FromFile(ImageDlg.FileName)
         End If
      Catch ex As Exception

      End Try
   End Sub

   Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
      Me.Close()
   End Sub

   Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
      PromotionMarketingID = 0
      txtProductName.Text = ""
      txtDescription.Text = ""
      lblImagePath.Text = ""
      ReleasePicture()
      ' The display window defaults to today through one month later. AddMonths moves to the last
      ' day of the next month when the same day number does not exist there.
      dtpFromDate.Value = System.DateTime.Now.Date
      dtpToDate.Value = System.DateTime.Now.Date.AddMonths(1)

   End Sub

   Private Sub cmdclearImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclearImage.Click
      lblImagePath.Text = ""
      ReleasePicture()
   End Sub

   Private Sub ReleasePicture()
      ' The image is detached from the PictureBox before disposal, so the control never holds a
      ' disposed image. Disposing also releases the file that Image.FromFile opened.
      Dim OldImage As Image = PicProduct.Image
      PicProduct.Image = Nothing
      If OldImage IsNot Nothing Then OldImage.Dispose()
   End Sub

   Private Sub grdProductsList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductsList.DoubleClick
      Dim rsTemp As DataTable
      Try
         ReleasePicture()
         rsTemp = LoadDataTable("Select * from PromotionMarketingList where PromotionMarketingID=" & grdProductsList(grdProductsList.RowSel, 0))
         If rsTemp.Rows.Count > 0 Then
            ' The ID is taken only after the record is found, so a failed lookup leaves the
            ' previous ID in place.
            PromotionMarketingID = grdProductsList(grdProductsList.RowSel, 0)
            txtProductName.Text = getStringValue(rsTemp.Rows(0)("MarketingName"), True)
            txtDescription.Text = getStringValue(rsTemp.Rows(0)("MarketingDescription"), True)
            lblImagePath.Text = getStringValue(rsTemp.Rows(0)("MarketingImagePath"), True)
            If lblImagePath.Text <> "" Then
               ' The inner Try lets a missing or unreadable image file be skipped while the dates
               ' still load.
               Try
                  PicProduct.Image = Image.FromFile(lblImagePath.Text)
               Catch
               End Try
            End If
            dtpFromDate.Value = rsTemp.Rows(0)("DisplayFrom")
            dtpToDate.Value = rsTemp.Rows(0)("DisplayTo")
         End If
         rsTemp.Dispose()
      Catch ex As Exception

      End Try
   End Sub

   Private Sub cmdDeleteSelectedLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteSelectedLine.Click
      ' Row 0 is the header row, so nothing is deleted unless a data row is current.
      If grdProductsList.Row > 0 Then
         ExcuteQry_SqlConn_Scalar("Delete  from PromotionMarketingList where PromotionMarketingID=" & grdProductsList.Item(grdProductsList.Row, 0))
         ' The grid row is removed directly instead of reloading the list. The message is shown
         ' whatever the delete returned.
         grdProductsList.RemoveItem(grdProductsList.Row)
         MsgBox("Promotion Deleted Successfully", MsgBoxStyle.Information, AppTitle)
      End If
   End Sub

   Private Sub grdProductsList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProductsList.Click

   End Sub

End Class
