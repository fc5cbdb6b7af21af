Imports System.Diagnostics
Imports System.IO
Imports PelleTro

''' <summary>The till as its start leaves it once the licence check is passed: connected, coloured, its branch read, 1001 in.</summary>
Public Module Till
    ''' <summary>
    ''' frmMain.Load's steps past GCV2.frmExpiryCheck; the arrow images that sit beside the till's exe are not beside the
    ''' test host, so the screens take them from the repository.
    ''' </summary>
    Public Sub StartBehindTheLicenceCheck()
        If Conn.State = 0 Then OpenConnection()
        ModColorSchemes.PrcModeSetcolours()
        GetBranchCodeDefined()
        ArrowsBackGround = Path.Combine(RepoRoot(), "037_PelleTro", "src", "Images", "Black")
        gUserID = "1001"
    End Sub
    Public Function Scalar(ByVal sql As String) As Object
        Return LoadDataTable(sql).Rows(0)(0)
    End Function

    ''' <summary>Calls a control's protected On... event raiser, as the control does when the event happens.</summary>
    Public Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {args})
    End Sub

    Public Sub Click(ByVal frm As Form, ByVal name As String)
        CType(Ctl(frm, name), Button).PerformClick()
    End Sub

    ''' <summary>A code and Enter into the sales screen's product box, as a scanner gives them.</summary>
    Public Sub Scan(ByVal frm As Form, ByVal code As String)
        Ctl(frm, "txtProductCode").Text = code
        Raise(Ctl(frm, "txtProductCode"), "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    ''' <summary>
    ''' Runs body with the till on the YESPAY gateway in a fresh working folder (where C:\YESEFT lands), answered by the
    ''' YesPay terminal stand-in; the gateway and the working folder are put back after.
    ''' </summary>
    Public Sub OnYesPayTerminal(ByVal body As Action)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "yespay-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim terminal As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(RepoRoot(), "stubs/YesPayTerminal/bin/Debug/YesPayTerminal.exe") & """ --root """ & folder & """") With {.UseShellExecute = False})
        Dim before As String = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(folder)
            Threading.Thread.Sleep(1500)
            ChipandPinActivated = True
            PaymentGateway = "YESPAY"
            DONOTASKFORCUSTOMERPRESENTORNOT_YESPAY = ""
            body()
        Finally
            ChipandPinActivated = False
            PaymentGateway = ""
            Directory.SetCurrentDirectory(before)
            If Not terminal.HasExited Then terminal.Kill()
        End Try
    End Sub

    ''' <summary>The card screen waits for the terminal without end: its Cancel is pressed after 20 seconds.</summary>
    Public Sub CancelLater(ByVal cardScreen As Form)
        Dim wait As New Timer With {.Interval = 20000, .Enabled = True}
        AddHandler wait.Tick, Sub()
                                  wait.Stop()
                                  If cardScreen.Visible Then Click(cardScreen, "Btn_Cancel")
                              End Sub
    End Sub

    ''' <summary>Keys an amount in pence on the payment screen's pad and presses a payment button.</summary>
    Public Sub Pay(ByVal f As frmPaymentForm_1, ByVal pence As String, ByVal button As String)
        Ctl(f, "txtNumPad").Text = pence
        Click(f, button)
    End Sub

    Public Function Grid(ByVal frm As Form, Optional ByVal name As String = "grdSales") As C1.Win.C1FlexGrid.C1FlexGrid
        Return CType(Ctl(frm, name), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    ''' <summary>Opens the screen, runs steps on it (other dialogs go to onDialog) and returns the texts of the till's pop-ups.</summary>
    Public Function OnScreen(ByVal screen As String, ByVal steps As Action(Of Form), Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim frm As Form = CType(Activator.CreateInstance(GetType(frmPopUpMsg).Assembly.GetType("PelleTro." & screen)), Form)
        Dim popups As New List(Of String)
        popups.AddRange(Answering(Sub()
                                      frm.Show()
                                      steps(frm)
                                  End Sub,
                                  Sub(dlg)
                                      If TypeOf dlg Is frmPopUpMsg Then
                                          popups.Add(CType(dlg, frmPopUpMsg).lblMsg.Text)
                                          dlg.Close()
                                      ElseIf onDialog IsNot Nothing Then
                                          onDialog(dlg)
                                      Else
                                          dlg.Close()
                                      End If
                                  End Sub))
        frm.Dispose()
        Return popups
    End Function

    Public Function Nett(ByVal frm As Form) As String
        Return Ctl(frm, "lblNettAmounttoPay").Text
    End Function
End Module
