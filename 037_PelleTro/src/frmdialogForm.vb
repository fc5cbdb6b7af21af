''' <summary>
''' The till's question box. DIALOGINPUTS sets the message and which of the Yes, No and Cancel
''' buttons show and with what captions; ShowDialog then waits, and ReturnedString holds the
''' caption of the button pressed ("CANCEL" for Cancel, "" when the box is closed otherwise).
''' </summary>
Public Class frmdialogForm

    Public ReturnedString As String = ""
    ''' <summary>True paints the buttons in the colour scheme's button colours.</summary>
    Public setButtonColors As Boolean = False
    ''' <summary>True shows the captions in a smaller font, for long captions.</summary>
    Public ReduceFontSize As Boolean = False

    Public Sub DIALOGINPUTS(ByVal DisplayText As String, ByVal DisplayYesButton As Boolean, ByVal YesText As String, ByVal DisplayNoButton As Boolean, ByVal NoText As String, Optional ByVal DisplayCancelButton As Boolean = False)
        lblMsg.Text = DisplayText
        cmdYes.Visible = DisplayYesButton
        cmdYes.Text = YesText
        cmdNo.Visible = DisplayNoButton
        cmdNo.Text = NoText
        cmdCancel.Visible = DisplayCancelButton
    End Sub

    Private Sub frmdialogForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReturnedString = ""
        Try
            ModColorSchemes.SetFormColors(Me)
            If setButtonColors Then
                Dim cnvcolor As New ColorConverter
                For Each bt As Button In New Button() {cmdYes, cmdNo, cmdCancel}
                    SetButtonColor(bt, cnvcolor.ConvertFromString(strBtnbackcolor), cnvcolor.ConvertFromString(strbtnForecolor))
                Next
            End If
        Catch ex As Exception
        End Try
        If ReduceFontSize Then
            For Each bt As Button In New Button() {cmdYes, cmdNo, cmdCancel}
                bt.Font = New Font(bt.Font.FontFamily, 12, bt.Font.Style)
            Next
        End If
    End Sub

    Private Sub cmdYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYes.Click, cmdNo.Click
        ReturnedString = CType(sender, Button).Text
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ReturnedString = "CANCEL"
        Me.Close()
    End Sub
End Class
