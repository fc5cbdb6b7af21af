Imports GeneratorKeyClient
Imports Xunit

''' <summary>
''' The key dialog and the expiry check against the SQL Server stand-in, database GeneratorKeyTest.
''' No licence key is stored anywhere: a new database is unlicensed.
''' </summary>
Public Class LicenceCheckTests
    Implements IClassFixture(Of SqlStandInFixture)

    Public Sub New()
        dbserverName = "127.0.0.1"
        dbDatabase = "GeneratorKeyTest"
        dbUserName = "sa"
        dbPwd = "x"
        FetchRs("Select * from sysKeys").Close()
        conn.Execute("Delete from sysKeys")
    End Sub

    Private Function StoredRows() As Integer
        Dim r As ADODB.Recordset = FetchRs("Select count(*) from sysKeys")
        StoredRows = r.Fields(0).Value
        r.Close()
    End Function

    <Theory>
    <InlineData("AB", "", "", "", "")>
    <InlineData("ABCDE", "FGHJK", "LMNPQ", "RSTUV", "WXYZ2")>
    Public Sub KeyOfWrongShapeOrNotVerifyingIsRefusedAndNothingStored(ByVal k1 As String, ByVal k2 As String, ByVal k3 As String, ByVal k4 As String, ByVal k5 As String)
        Dim frm As New frmEnterKey
        Dim seen As List(Of String) = Answering(Sub() frm.ShowDialog(),
            Sub(dlg)
                frm.lblCompanyName.Text = "Test Shop"
                frm.txtKey1.Text = k1 : frm.txtKey2.Text = k2 : frm.txtKey3.Text = k3 : frm.txtKey4.Text = k4 : frm.txtKey5.Text = k5
                CType(Ctl(dlg, "cmdValidate"), Button).PerformClick()
                dlg.Close()
            End Sub)
        Assert.Equal(New String() {"Key Renewal: Invalid Key"}, seen.ToArray())
        Assert.Equal(0, StoredRows())
        Assert.False(ValidLicense)
    End Sub

    <Fact>
    Public Sub NoStoredLicenceCountsAsExpired()
        Dim check As New frmExpiryCheck
        Assert.True(check.CheckExpiry())
        Assert.Equal(0, check.ExpiryDays1)
        Assert.Equal(Date.MinValue, check.ExpiryDate1)
        Assert.True(Expired())
        Assert.False(ValidLicense)
    End Sub

    <Fact>
    Public Sub StoredLicenceThatCannotBeReadCountsAsExpired()
        ' A licence record (company and an expiry value only, no key) that this build cannot read.
        Dim r As ADODB.Recordset = FetchRs("Select * from sysKeys")
        r.AddNew()
        r.Fields("C2").Value = "Test Shop"
        r.Fields("C4").Value = "31/12/2099"
        r.Update()
        r.Close()
        Dim check As New frmExpiryCheck
        Assert.True(check.CheckExpiry())
        Assert.Equal(Date.MinValue, check.ExpiryDate1)
        Assert.True(Expired())
        Assert.False(ValidLicense)
    End Sub
End Class
