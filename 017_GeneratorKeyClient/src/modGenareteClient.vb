Imports System.Globalization

''' <summary>
''' Shared state and helpers of the key dialogs (frmEnterKey, frmEnterKey_Mod) and the expiry check
''' (frmExpiryCheck). The calling program sets the database settings before it opens a dialog.
''' The licence lives in sysKeys (C1 key, C2 company, C3 date entered, C4 expiry date), module
''' licences in sysModules1 (same columns, C2 the module); a General_ReasonList row
''' TableLinkedTo='LCTY', Reason='NL' marks a system that has not been validated (trial).
''' </summary>
Public Module modGenareteClient
    ' The programs set both sets of names; the db* set is the one the dialogs connect with.
    Public dbserverName As String = ""
    Public dbDatabase As String = ""
    Public dbUserName As String = ""
    Public dbPwd As String = ""
    Public DatabaseServer As String = ""
    Public Database As String = ""
    Public UserID As String = ""
    Public Password As String = ""
    Public CompanyName1 As String = ""
    ''' <summary>True once a stored licence has been found in force (set by Expired).</summary>
    Public ValidLicense As Boolean = False
    Public LicenseActivationfromActivationScreen As Boolean = False
    Public AppTitle As String = System.Configuration.ConfigurationManager.AppSettings("ApplicationTitle")
    Public conn As New ADODB.Connection
    ''' <summary>"trial" while the LCTY/NL row is present, else "".</summary>
    Public Ltype As String = ""

    ''' <summary>Opens conn from the db* settings unless the program has it open already.</summary>
    Private Sub OpenConn()
        If conn.State = ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
        conn.Open("Driver={SQL Server};Server=" & dbserverName & ";Database=" & dbDatabase & ";Uid=" & dbUserName & ";Pwd=" & dbPwd)
        Ltype = ""
        Try
            Dim r As ADODB.Recordset = FetchRs("Select * from General_ReasonList where TablelinkedTo='LCTY' and Reason='NL'")
            If Not r.EOF Then Ltype = "trial"
            r.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Opens an updatable recordset on the licence database.</summary>
    Public Function FetchRs(ByVal sql As String) As ADODB.Recordset
        OpenConn()
        Dim rs As New ADODB.Recordset
        rs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Return rs
    End Function

    ''' <summary>Day + month + year of a "dd/MM/yyyy" date: 05/03/2024 gives 2032.</summary>
    Public Function DateTotal(ByVal strDate As String) As Integer
        Dim parts() As String = Split(strDate, "/")
        Return CInt(parts(0)) + CInt(parts(1)) + CInt(parts(2))
    End Function

    ''' <summary>
    ''' The value a key character stands for (two tables, chosen by the flag). The tables belong to
    ''' the maker's key scheme and are in none of these files; they are not recreated here. Every
    ''' character is unknown (-1), so no key verifies: documented gap, the check stays closed.
    ''' </summary>
    Public Function GetConValue(ByVal KeyChar As String, ByVal SecondTable As Boolean) As Integer
        Return -1
    End Function

    ''' <summary>
    ''' Keeps licence values out of plain sight in sysKeys/sysModules1; Decrypt gives the text back.
    ''' The scheme belongs to the maker's licensing and is in none of these files; it is not
    ''' recreated. Both raise, so nothing is stored and no stored value reads back (it counts as
    ''' expired): documented gap, the check stays closed.
    ''' </summary>
    Public Function Encrypt(ByVal Text As String) As String
        Throw New NotSupportedException("The licence value scheme is not available.")
    End Function

    Public Function Decrypt(ByVal Text As String) As String
        Throw New NotSupportedException("The licence value scheme is not available.")
    End Function

    ''' <summary>
    ''' Date the stored licence (sysKeys C4) runs to, or Nothing when there is none or it cannot be
    ''' read.
    ''' </summary>
    Public Function StoredExpiryDate() As Date?
        Dim r As ADODB.Recordset = FetchRs("Select * from sysKeys")
        Dim expiry As Date? = Nothing
        If Not r.EOF Then
            If Not r.Fields("C4").Value Is DBNull.Value Then
                Try
                    expiry = Date.ParseExact(Decrypt(r.Fields("C4").Value), "dd/MM/yyyy", CultureInfo.InvariantCulture)
                Catch ex As Exception
                End Try
            End If
        End If
        r.Close()
        Return expiry
    End Function

    ''' <summary>
    ''' True when no licence is stored, it cannot be read, or its expiry date has passed. The
    ''' licence is in force through its expiry day. Sets ValidLicense to the opposite.
    ''' </summary>
    Public Function Expired() As Boolean
        Dim expiry As Date? = StoredExpiryDate()
        Expired = Not expiry.HasValue OrElse expiry.Value < Today
        ValidLicense = Not Expired
    End Function
End Module
