Imports NorteZa

''' <summary>The back office as the test classes open it: frmMain shown and signed in as the seeded user 1001.</summary>
Public Module BackOffice
    ''' <summary>Shows frmMain (unless it is running) and signs in through its login dialog.</summary>
    Public Sub SignIn()
        If NewMainScreen IsNot Nothing Then Return
        Answering(Sub()
                      NewMainScreen = New frmMain
                      NewMainScreen.Show()
                  End Sub,
                  Sub(dlg)
                      Ctl(dlg, "txtUserCode").Text = "1001"
                      Ctl(dlg, "txtPasscode").Text = "1234"
                      CType(Ctl(dlg, "cmdOK"), Button).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>Closes the back office with nobody signed in, as the next test expects.</summary>
    Public Sub SignOut()
        If NewMainScreen IsNot Nothing Then NewMainScreen.Close()
        NewMainScreen = Nothing
        gUserID = ""
    End Sub
    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Return ParamTable(sql, values).Rows(0)(0)
    End Function

    Public Sub Click(ByVal frm As Form, ByVal name As String)
        CType(Ctl(frm, name), Button).PerformClick()
    End Sub

    ''' <summary>Types text and Enter into a box, as a scanner does.</summary>
    Public Sub Enter(ByVal box As Control, ByVal text As String)
        box.Text = text
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {New KeyPressEventArgs(Chr(13))})
    End Sub

    ''' <summary>Answers the number pad with an amount.</summary>
    Public Sub Pad(ByVal dlg As Form, ByVal amount As String)
        Ctl(dlg, "txtDiscount").Text = amount
        Click(dlg, "cmdOK")
    End Sub

    Public Function Grid(ByVal frm As Form, ByVal name As String) As C1.Win.C1FlexGrid.C1FlexGrid
        Return CType(Ctl(frm, name), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    ''' <summary>Types text into a grid cell as a user does (the grid's editor, then AfterEdit).</summary>
    Public Sub Edit(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        grd.Select(row, col)
        grd.StartEditing(row, col)
        grd.Editor.Text = text
        grd.FinishEditing(False)
    End Sub

    ''' <summary>
    ''' Opens the product code from the products list (Products menu) with Modify; onScreen gets the product screen. The
    ''' messages shown.
    ''' </summary>
    Public Function ModifyProduct(ByVal code As String, ByVal onScreen As Action(Of Form)) As List(Of String)
        NewMainScreen.mnuProducts.PerformClick()
        Dim g As C1.Win.C1FlexGrid.C1FlexGrid = Grid(NewProductsList, "grdProductsList")
        g.Select(Enumerable.Range(1, g.Rows.Count - 1).First(Function(r) CStr(g(r, 0)) = code), 2)
        Return Answering(Sub() Click(NewProductsList, "btnModify"), onScreen)
    End Function

    ''' <summary>The newest of the back office's open child screens of a type.</summary>
    Public Function Child(Of T As Form)() As T
        Return NewMainScreen.MdiChildren.OfType(Of T).Last()
    End Function

    ''' <summary>Signs in (unless the back office is running) and opens Reporting from its menu.</summary>
    Public Function OpenReports() As frm_AccessReports
        SignIn()
        NewMainScreen.mnuReportModule.PerformClick()
        Return Application.OpenForms.OfType(Of frm_AccessReports)().Last()
    End Function
End Module
