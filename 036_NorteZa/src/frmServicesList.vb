''' <summary>
''' Shows services from View_ServicesList sorted by ServiceName in grdServicesList, and routes
''' toolbar buttons and grid double-clicks to add, modify, delete or close actions. Add and modify
''' open frmServices_Individual modally, then reset the grid and refill it with the query kept in
''' str. Delete refuses when the service appears in sales detail, appointment detail or another
''' mixed service, and otherwise removes its linking, pricing and master rows. Every action reads
''' the service code from column 0 of the current row.
''' </summary>
Public Class frmServicesList
    ''' <summary>
    ''' Set once in Load and reused by every refill, so a refresh always reruns the same sorted
    ''' query.
    ''' </summary>
    Dim str As String

    Private Sub frmServicesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call IntializeGrids()
        str = "SELECT * from View_ServicesList  Order By ServiceName"
        FillGrid(str, grdServicesList, True, False)

    End Sub
    ''' <summary>
    ''' Resets the grid before each fill: two rows, then column 1 set up as a read-only, centred
    ''' serial-number column, numbering rows from the first non-fixed row; with one fixed row, only
    ''' row 1 gets the number 1.
    ''' </summary>
    Private Sub IntializeGrids()
        Dim intCount As Integer
        ' Cutting the row count back to two drops the rows of the previous fill before FillGrid
        ' loads fresh data.
        Me.grdServicesList.Rows.Count = 2
        Me.grdServicesList.Cols(1).Caption = "Sr.No."
        Me.grdServicesList.Cols(1).Width = 50
        Me.grdServicesList.Cols(1).AllowEditing = False
        Me.grdServicesList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        For intCount = Me.grdServicesList.Rows.Fixed To Me.grdServicesList.Rows.Count - 1
            Me.grdServicesList.Item(intCount, 1) = intCount
        Next
    End Sub

    ''' <summary>
    ''' Chooses the action by the clicked button's Tag text; Close needs a Yes to the CloseText
    ''' prompt before the form closes.
    ''' </summary>
    Private Sub tlbListHeader_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbListHeader.ButtonClick
        If e.Button.Tag = "Add" Then
            frmServicesListNvgn("Add")
        ElseIf e.Button.Tag = "Delete" Then
            frmServicesListNvgn("Delete")
        ElseIf e.Button.Tag = "Modify" Then
            frmServicesListNvgn("Modify")
        ElseIf e.Button.Tag = "Close" Then
            If (MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes) Then
                frmServicesListNvgn("Close")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the action named by Action; any value other than the four handled ones does nothing.
    ''' </summary>
    Private Sub frmServicesListNvgn(ByVal Action As String)
        Dim rs As ADODB.Recordset

        If Action = "Add" Then
            Dim frm As New frmServices_Individual
            frm.Mode = HeaderMode
            frm.ShowDialog()
            ' Refreshes after the modal dialog returns, so changes saved there show in the list.
            Call IntializeGrids()
            FillGrid(str, grdServicesList, True, False)
        ElseIf Action = "Modify" And Len(grdServicesList.Item(grdServicesList.Row, 0)) > 0 Then
            ' RowSel of 0 is the header row, so only data rows pass.
            If grdServicesList.RowSel > 0 Then

                Dim frm As New frmServices_Individual
                frm.Mode = HeaderMode
                ' The code in column 0 tells the dialog which service to load.
                frm.SelectedService = grdServicesList.Item(grdServicesList.Row, 0)
                frm.ShowDialog()
                Call IntializeGrids()
                FillGrid(str, grdServicesList, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If

        ElseIf Action = "Delete" Then
            ' As with Modify, header row 0 is rejected with a prompt to select a row.
            If grdServicesList.RowSel > 0 Then
                If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then

                    ' Checked only after the user confirms, so an empty row still gets the
                    ' confirmation prompt before the "Empty row" message.
                    If (Len(grdServicesList.Item(grdServicesList.Row, 0))) > 0 Then
                        rs = New ADODB.Recordset
                        ' First blocking check: any Sales_Dtl row whose SupplierCode equals the
                        ' service code stops the delete.
                        rs.Open("Select CentralProductCode from Sales_Dtl where SupplierCode='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rs.EOF Then
                            MsgBox("Cannot delete this Service as it has some sales against it", MsgBoxStyle.Information, AppTitle)
                            rs.Close()
                        Else
                            rs.Close()
                            ' Second check matches the code as either main or sub service in
                            ' appointments, and gives the same sales message.
                            rs.Open("Select Sub_Service_Code from Appointments_Sub_Detail where Main_Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "' or Sub_Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            If Not rs.EOF Then
                                MsgBox("Cannot delete this Service as it has some sales against it", MsgBoxStyle.Information, AppTitle)
                                rs.Close()
                            Else
                                rs.Close()
                                ' The last check ignores rows where a service is its own parent
                                ' (IndividualService_Code = Service_Code), so only links to other
                                ' mixed services block the delete.
                                rs.Open("Select IndividualService_Code from Services_MixedServices where IndividualService_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "' and IndividualService_Code<>Service_Code", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                                If Not rs.EOF Then
                                    MsgBox("Cannot delete this Service as it is linked to Mixed Services", MsgBoxStyle.Information, AppTitle)
                                    rs.Close()
                                Else
                                    rs.Close()
                                    ' Rows that depend on the service are removed first and
                                    ' Services_Master last; each Execute is a separate statement.
                                    Conn.Execute("Delete from Service_Rooms_Linking  where Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'")

                                    Conn.Execute("Delete from Services_Users_Linking  where Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'")

                                    ' Removes the service both as a component and as a parent
                                    ' mixed service.
                                    Conn.Execute("Delete from Services_MixedServices  where IndividualService_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "' or Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'")

                                    Conn.Execute("Delete from Services_Pricing  where Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'")

                                    Conn.Execute("Delete from Services_Master  where Service_Code='" & FixQuotes(grdServicesList.Item(grdServicesList.Row, 0)) & "'")

                                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                                    Call IntializeGrids()
                                    FillGrid(str, grdServicesList, True, False)
                                End If
                            End If
                        End If
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    End If

                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Close" Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Double-click passes the literal "Modify" as the mode, where the toolbar paths pass
    ''' HeaderMode; it needs both a data row and a non-empty code.
    ''' </summary>
    Private Sub grdServicesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdServicesList.DoubleClick
        If grdServicesList.RowSel > 0 And Len(grdServicesList.Item(grdServicesList.Row, 0)) > 0 Then
            Dim frm As New frmServices_Individual
            frm.Mode = "Modify"
            frm.SelectedService = grdServicesList.Item(grdServicesList.Row, 0)
            frm.ShowDialog()
            Call IntializeGrids()
            FillGrid(str, grdServicesList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Clears the NewServicesList reference when this form closes.
    ''' </summary>
    Private Sub frmProductCategoriesList2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewServicesList = Nothing
    End Sub
End Class
