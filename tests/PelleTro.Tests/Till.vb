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
End Module
