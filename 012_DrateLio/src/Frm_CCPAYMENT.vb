''' <summary>
''' Shows the card transactions whose status is Pending in a grid, and holds public fields for one
''' card payment's details and its file locations. On load the grid is cut back to a single empty
''' data row. It is then filled through FillGridNoIndex, which reads over ModConn's shared Conn, so
''' that connection must already be open.
''' </summary>
Public Class Frm_CCPAYMENT

    Public Transid As String
    Public Transype As String
    Public Amounts As String
    Public CashBackAmounts As String
    Public CNP As String
    Public CardNumber As String
    Public ExpiryDate As String
    Public StartDate As String
    Public IssueNumber As String
    Public CVV As String
    Public PGTRNum As String
    Public outputDir_g As String
    Public inputDir_g As String
    Public outputFile_g As String
    Public inputFile_g As String
    Dim receiptDir_g As String
    Public Country As String
    Public TargetRef As String
    Public TableNumber As String
    Public Address1 As String
    Public Address2 As String
    Public PostCode As String

    Private Sub Frm_CCPAYMENT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lbldatetime.Text = Date.Today
        Call IntializeGrids()
        Dim strsql As String
        ' Fields map to grid columns by position, so TransactionId fills both column 0 and column
        ' 1.
        strsql = "Select TransactionId,TransactionId,TargetRef,TransactionAmount,TransactionType,TransactionDateTime,TableNumber,Status from CCTransactionDetails where Status = 'Pending' Order By TransactionId"
        Call FillGridNoIndex(strsql, grdTransactionlists)

    End Sub

    ''' <summary>
    ''' Setting the count to 1 drops every row below the first, and 2 then adds one blank row at
    ''' index 1, where FillGridNoIndex writes the first record.
    ''' </summary>
    Private Sub IntializeGrids()
        'To Assign the Rows count as 1
        With grdTransactionlists
            .Rows.Count = 1
            .Rows.Count = 2
        End With
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' Each tick resets the fixed folder and file names and tests whether the output file
        ' exists there.
        outputDir_g = "C:\YESEFT\FILE"
        outputFile_g = "output.txt"
        receiptDir_g = "C:\YESEFT"
        If IO.File.Exists(outputDir_g & "\" & outputFile_g) Then


        End If

    End Sub
End Class
