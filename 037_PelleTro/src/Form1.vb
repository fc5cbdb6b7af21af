''' <summary>
''' The caller reads these after the form closes. Close clears them, and Confirm keeps the last
''' selection.
''' </summary>
Public Class Form1

    Public Address1 As String
    Public address2 As String
    Public Town As String
    Public County As String
    Public PostCode As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        ' isNull keeps LK a string, so CStr on column 1 does not meet a database null.
        rs = FetchRs("Select isNull(LKA,0) as LKA,isNull(LK,'') AS LK  from Branch_Information")
        Me.objFinder.AccountCode = "YOUR_ACCOUNT_CODE"
        Me.objFinder.LicenseKey = CStr(rs(1).Value)
        Me.objFinder.MachineId = ""
        txtPostcode.Focus()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' These are cleared first so that earlier results do not linger.
        lblError.Text = ""
        lblAddress.Text = ""
        objFinder.Find(txtCompany.Text, txtBuilding.Text, txtStreet.Text, txtTown.Text, txtPostcode.Text, String.Empty)
    End Sub

    Private Sub objFinder_ErrorMessage(ByVal Message As String) Handles objFinder.ErrorMessage
        lblError.Text = Message
    End Sub

    Private Sub objFinder_SelectedAddressChanged(ByVal What As PelleTro.postcodeanywhere.services.Address) Handles objFinder.SelectedAddressChanged
        lblAddress.Text = "<br>" & What.OrganisationName
        lblAddress.Text &= "<br>" & What.Line1
        lblAddress.Text &= "<br>" & What.Line2
        lblAddress.Text &= "<br>" & What.Line3
        lblAddress.Text &= "<br>" & What.Line4
        lblAddress.Text &= "<br>" & What.Line5
        lblAddress.Text &= "<br>" & What.PostTown
        lblAddress.Text &= "<br>" & What.County
        lblAddress.Text &= "<br>" & What.Postcode
        ' The longest runs go first so that up to four adjacent breaks collapse to one. Empty
        ' Line2 to Line4 leaves four in a row, giving one CrLf.
        lblAddress.Text = lblAddress.Text.Replace("<br><br><br><br>", ControlChars.CrLf)
        lblAddress.Text = lblAddress.Text.Replace("<br><br><br>", ControlChars.CrLf)
        lblAddress.Text = lblAddress.Text.Replace("<br><br>", ControlChars.CrLf)
        lblAddress.Text = lblAddress.Text.Replace("<br>", ControlChars.CrLf)
        ' Only Line1 and Line2 are returned. The organisation and Line3 to Line5 are only shown.
        Address1 = What.Line1
        address2 = What.Line2
        Town = What.PostTown
        County = What.County
        PostCode = What.Postcode
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Address1 = ""
        address2 = ""
        Town = ""
        County = ""
        PostCode = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Without a selection, the fields stay Nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub txtBuilding_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPostcode.KeyPress, txtCompany.KeyPress, txtBuilding.KeyPress, txtStreet.KeyPress, txtTown.KeyPress
        ' Enter in any search box runs the Find search.
        If Asc(e.KeyChar) = 13 Then
            btnFind_Click(Me, e)
        End If
    End Sub
End Class
