Imports System.Xml.Serialization

Namespace postcodeanywhere.services

    ''' <summary>
    ''' What every lookup answers besides its rows: whether it failed and why (as 036's copy).
    ''' </summary>
    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class ResultsBase
        Public IsError As Boolean
        Public ErrorNumber As Integer
        Public ErrorMessage As String
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class Address
        Public Id As String
        Public OrganisationName As String
        Public Line1 As String
        Public Line2 As String
        Public Line3 As String
        Public Line4 As String
        Public Line5 As String
        Public PostTown As String
        Public County As String
        Public Postcode As String
    End Class

    ' The postcode finder (FinderUK) reads the fetched address and the error from these.
    Partial Public Class AddressResults
        Inherits ResultsBase
        Public Results() As Address
    End Class

End Namespace
