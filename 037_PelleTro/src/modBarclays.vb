Module modBarclays
    ''' <summary>
    ''' One shared value for the whole application; Nothing until first set.
    ''' </summary>
    Private _SALESpRINTERnME As String
    Public Property SalesPrinterName() As String
        Get
            Return _SALESpRINTERnME
        End Get
        Set(ByVal value As String)
            _SALESpRINTERnME = value
        End Set
    End Property
End Module
