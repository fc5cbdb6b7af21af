' Lets the user put the customers of one delivery group in a new order and save that order.
' Choosing a group loads its customers, sorted by DeliveryOrder, into a shared DataTable. A worker
' thread then hands the ListView fill back to the UI thread. Rows are moved by dragging the
' selected items, with the hovered target highlighted. Save writes each row's list position back
' as its DeliveryOrder, keyed by the LinkID held in the first column. A separate flex grid gets
' keyboard copy and paste.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading

Public Class frmCustomerDeliverySorting

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Customers of the chosen group, written by FillDataset and read by FillListView and
    ''' ShowStatus; Nothing after a failed load.
    ''' </summary>
    Dim dtcustomers As DataTable
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' Set just before ThreadStarter runs and gates whether a fill thread is started at all.
    ''' </summary>
    Dim runThread As Boolean
    Dim valChnaged As Boolean
    Dim mintScrollDirection As Integer
    ''' <summary>
    ''' Item under the cursor during a drag, and below it the index of the item last painted as
    ''' highlighted, so an unchanged hover does not repaint.
    ''' </summary>
    Dim mobjHoverItem As ListViewItem
    Dim mintSavedHoverIndex As Integer

    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Object) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Possibly Editable Section "

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmCustomerDeliverySorting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the count to 1 and then to 2 leaves the grid with exactly two rows, whatever it
        ' held before.
        grdCustomers.Rows.Count = 1
        grdCustomers.Rows.Count = 2
        ' Fills the group combo with the distinct reasons listed for delivery grouping, in
        ' alphabetical order.
        modTeldeNia.FillCombo(cmbDeliveryGroup, "Select distinct(Reason) FROM General_ReasonList where TableLinkedTo='Delivery Grouping' Order By Reason")
    End Sub

    Private Sub cmbDeliveryGroup_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDeliveryGroup.SelectedValueChanged
        Try
            valChnaged = True
            listView1.Clear()
            FillDataset()
            ' FillDataset leaves dtcustomers as Nothing when the query fails, so no fill thread is
            ' started for a group that did not load.
            runThread = dtcustomers IsNot Nothing
            ThreadStarter()
        Catch ex As Exception
            listView1.Clear()
            lblStatus.Text = ""
            lblStatus.BackColor = BackColor
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub FillDataset()
        Try
            ' Column order matters elsewhere: LinkID is index 0, which Save reads as the item
            ' text, and Post Code is index 5, which FillListView widens. Nulls in the optional
            ' fields come back as empty strings.
            dtcustomers = modTeldeNia.LoadDataTable("Select LinkID,isNull(CustomerAccNo,'') as [Acc. No],CompanyName as [Customer],Customer_Address as [Address Line1],isNull(Customer_AddressLine2,'')  as [Address Line2],isNull(Customer_PostCode,'') as [Post Code]  from View_CustomerMagazinesList where DeliveryGroup='" & modTeldeNia.FixQuotes(cmbDeliveryGroup.Text) & "' order by DeliveryOrder")
        Catch ex As Exception
            dtcustomers = Nothing
            MsgBox(Err.Description, MsgBoxStyle.Information, modTeldeNia.AppTitle)
        End Try
    End Sub

    Private Sub ThreadStarter()
        Try
            If runThread Then
                ' The thread only calls FillMethod, which at once marshals itself back to the UI
                ' thread, so all control access happens there.
                Dim t As New Thread(New ThreadStart(AddressOf FillMethod))
                t.Start()
            End If
        Catch ex As Exception
            listView1.Clear()
            lblStatus.Text = ""
            lblStatus.BackColor = BackColor
            MessageBox.Show(ex.Message, ex.GetType().ToString())
        End Try
    End Sub

    Private Sub FillMethod()
        If Me.InvokeRequired Then
            Try
                ' Runs the same method again on the UI thread and blocks until it ends; if the
                ' form has been disposed or closed meanwhile, the exception is swallowed and
                ' nothing is filled.
                Me.Invoke(New MethodInvoker(AddressOf FillMethod))
            Catch ex As ObjectDisposedException
            Catch ex As InvalidOperationException
            End Try
            Exit Sub
        End If
        Try
            lblStatus.Text = ""
            runThread = True
            ' The spinner supplies the column width used in FillListView, so it is locked while
            ' the columns are being built.
            numericUpDown1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            listView1.Columns.Clear()
            listView1.Items.Clear()
            FillListView()
            Me.Cursor = Cursors.Default
            numericUpDown1.Enabled = True
        Catch ex As Exception
            runThread = False
            listView1.Clear()
            lblStatus.Text = ""
            lblStatus.BackColor = BackColor
            MessageBox.Show(ex.Message, ex.GetType().ToString())
            numericUpDown1.Enabled = True
            Me.Cursor = Cursors.Default
            lblStatus.Text = ""
        End Try
    End Sub

    Private Sub FillListView()
        Dim col As DataColumn
        Dim dt As DataTable
        Dim str() As String
        Dim dr As DataRow
        Dim ch As ColumnHeader

        For Each col In dtcustomers.Columns
            ch = New ColumnHeader
            ch.Text = col.ColumnName
            ' Every column starts with the spinner's width; the first and sixth columns are
            ' overridden after the rows are added.
            ch.Width = Convert.ToInt32(numericUpDown1.Value)
            listView1.Columns.Add(ch)
        Next

        dt = dtcustomers
        ReDim str(dtcustomers.Columns.Count)

        For Each dr In dt.Rows
            Dim itm As ListViewItem
            For x As Integer = 0 To dtcustomers.Columns.Count - 1
                ' Each cell is copied as text by column position, so subitem order matches the
                ' query's column order.
                str(x) = dr(x).ToString()
            Next
            itm = New ListViewItem(str)
            listView1.Items.Add(itm)
            ' Called once per row, so the label's row count grows as the list fills.
            ShowStatus()
        Next

        If listView1.Columns.Count > 0 Then
            ' LinkID stays in the item text for saving but is hidden with a zero width; the Post
            ' Code column gets a fixed 285.
            listView1.Columns(0).Width = 0
            listView1.Columns(5).Width = 285
        End If
    End Sub

    Private Sub ShowStatus()
        lblStatus.ForeColor = Color.White
        lblStatus.BackColor = Color.Indigo
        ' With no rows, the label's colour falls back to the form's background so the indigo bar
        ' disappears.
        If listView1.Items.Count <> 0 Then
            lblStatus.Text = String.Format(" {0} Columns and {1} Rows ", dtcustomers.Columns.Count, listView1.Items.Count)
        Else
            lblStatus.BackColor = BackColor
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim i As Integer
            ' The zero-based list position becomes the new DeliveryOrder, so the top row is saved
            ' as 0 and the fourth as 3. One UPDATE runs per row through the shared ADODB
            ' connection.
            For i = 0 To listView1.Items.Count - 1
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = modTeldeNia.Conn
                cmd.CommandText = "Update CustomerMagazinesLink_Master set DeliveryOrder=? where LinkID=?"
                cmd.Parameters.Append(cmd.CreateParameter("DeliveryOrder", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, i))
                ' The item text is the hidden LinkID from the first column.
                cmd.Parameters.Append(cmd.CreateParameter("LinkID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, listView1.Items(i).Text))
                cmd.Execute()
            Next
            Me.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            Me.Cursor = Cursors.Default
            Me.Enabled = True
            MsgBox("Delivery Order Set successfully", MsgBoxStyle.Information, modTeldeNia.AppTitle)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Err.Description, MsgBoxStyle.Information, modTeldeNia.AppTitle)
            Me.Enabled = True
        End Try
    End Sub

    Private Sub grdCustomers_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdCustomers.KeyDown
        Dim flex As C1.Win.C1FlexGrid.C1FlexGrid = grdCustomers
        Dim bCopy As Boolean
        If e.Control Then
            ' Ctrl+X copies just like Ctrl+C; the selection is not cleared.
            If e.KeyCode = Keys.C Or e.KeyCode = Keys.X Or e.KeyCode = Keys.Insert Then bCopy = True
        End If
        Dim bPaste As Boolean
        ' And binds tighter than Or, so this means Ctrl+V, or Shift+Insert.
        If e.Control And e.KeyCode = Keys.V Or e.Shift And e.KeyCode = Keys.Insert Then bPaste = True

        If bCopy Then Clipboard.SetDataObject(flex.Clip)

        If bPaste Then
            Dim data As IDataObject = Clipboard.GetDataObject()
            If data.GetDataPresent(DataFormats.Text) Then
                ' Selects from the current cell to the bottom-right corner so the pasted text can
                ' spread over that range. The selection then collapses back to the starting cell.
                flex.Select(flex.Row, flex.Col, flex.Rows.Count - 1, flex.Cols.Count - 1, False)
                flex.Clip = CStr(data.GetData(DataFormats.Text))
                flex.Select(flex.Row, flex.Col)
            End If
        End If
    End Sub

    Private Sub listView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listView1.DragEnter
        Dim i As Integer
        For i = 0 To e.Data.GetFormats().Length - 1
            ' The drop is allowed only when the data is the ListView's own selected-items
            ' collection from ListView1_ItemDrag. Any other data leaves the effect unchanged.
            If e.Data.GetFormats()(i).Equals("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then
                e.Effect = DragDropEffects.Move
            End If
        Next
    End Sub

    Private Sub listView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listView1.DragDrop
        If listView1.SelectedItems.Count = 0 Then Exit Sub
        Dim cp As Point = listView1.PointToClient(New Point(e.X, e.Y))
        Dim dragToItem As ListViewItem = listView1.GetItemAt(cp.X, cp.Y)
        If dragToItem Is Nothing Then Exit Sub
        Dim dropIndex As Integer = dragToItem.Index
        Dim i As Integer
        ' The selection is copied first because the insert and remove calls below change the
        ' selected items.
        Dim sel(listView1.SelectedItems.Count) As ListViewItem
        For i = 0 To listView1.SelectedItems.Count - 1
            sel(i) = listView1.SelectedItems(i)
        Next
        For i = 0 To listView1.SelectedItems.Count - 1
            Dim dragItem As ListViewItem = sel(i)
            Dim itemIndex As Integer = dropIndex
            ' Dropping an item on itself ends the whole drop, including any later selected items.
            If itemIndex = dragItem.Index Then Exit Sub
            ' Moving down lands the item after the target. With A,B,C,D, dragging B onto D inserts
            ' a clone at 4 and then removes B, giving A,C,D,B. Moving up lands it before the
            ' target: dragging D onto B inserts at 1, giving A,D,B,C. The offset i keeps several
            ' items moved upward in their selected order.
            If dragItem.Index < itemIndex Then
                itemIndex = itemIndex + 1
            Else
                itemIndex = dropIndex + i
            End If
            Dim insertItem As ListViewItem = CType(dragItem.Clone(), ListViewItem)
            listView1.Items.Insert(itemIndex, insertItem)
            listView1.Items.Remove(dragItem)
        Next
    End Sub

    Private Sub ListView1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles listView1.DragOver
        Dim objPoint As New Point(0, 0)
        objPoint.X = e.X
        objPoint.Y = e.Y
        objPoint = listView1.PointToClient(objPoint)
        mobjHoverItem = listView1.GetItemAt(objPoint.X, objPoint.Y)
        If objPoint.Y <= listView1.Font.Height \ 2 Then
            mintScrollDirection = 0
        ElseIf objPoint.Y >= listView1.ClientSize.Height - listView1.Font.Height \ 2 Then
            mintScrollDirection = 1
        End If

        If Not e.Data.GetDataPresent("System.Windows.Forms.ListView+SelectedListViewItemCollection") Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        e.Effect = DragDropEffects.Move
        objPoint.X = e.X
        objPoint.Y = e.Y
        objPoint = listView1.PointToClient(objPoint)
        mobjHoverItem = listView1.GetItemAt(objPoint.X, objPoint.Y)
        If IsNothing(mobjHoverItem) Then Exit Sub
        ' Skips repainting while the cursor stays on the item highlighted last.
        If mintSavedHoverIndex = mobjHoverItem.Index Then Exit Sub
        listView1.BeginUpdate()
        ClearLVHighlight(listView1)
        mobjHoverItem.BackColor = Color.DarkBlue
        mobjHoverItem.ForeColor = Color.White
        listView1.EndUpdate()
        mintSavedHoverIndex = mobjHoverItem.Index
    End Sub

    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles listView1.ItemDrag
        ' Passes the selected-items collection as the drag data, which is the format that
        ' DragEnter and DragOver check for.
        listView1.DoDragDrop(listView1.SelectedItems, DragDropEffects.Move)
    End Sub

    Private Sub ScrollControl(ByRef objControl As Control, ByRef intDirection As Integer)
        SendMessage(objControl.Handle.ToInt32, 277, intDirection, VariantType.Null)
    End Sub

    ''' <summary>
    ''' Resets every item to black on white, so afterwards only the newly hovered item carries the
    ''' highlight.
    ''' </summary>
    Private Sub ClearLVHighlight(ByVal objLV As ListView)
        For i As Integer = 0 To objLV.Items.Count - 1
            objLV.Items(i).ForeColor = Color.Black
            objLV.Items(i).BackColor = Color.White
        Next
    End Sub

#End Region

End Class
