''' <summary>
''' Keeps one sales printer name in module-wide state, shared program-wide through a read-write
''' property.
''' </summary>
Module modBarclays
    ''' <summary>
    ''' Starts as Nothing, so reads return Nothing until the setter assigns a value.
    ''' </summary>
    Private _SalesPrinterName As String
    Public Property SalesPrinterName() As String
        Get
            Return _SalesPrinterName
        End Get
        Set(ByVal value As String)
            _SalesPrinterName = value
        End Set
    End Property
End Module
