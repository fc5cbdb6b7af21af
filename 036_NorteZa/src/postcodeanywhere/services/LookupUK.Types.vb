Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

' The postcode lookup proxy's own types (enums, result classes and the completion delegates and
' arguments of each operation), which the proxy files name and no file held. The result classes
' carry the members their callers read (FinderUK, Form1); the service behind the proxy is
' answered on this machine by stubs/PostcodeLookup.
Namespace postcodeanywhere.services

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enLanguage
        enLanguageEnglish
    End Enum

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enContentType
        enContentExpandedAddress
        enContentGeographicAddress
    End Enum

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enDatum
        enDatumWGS84
    End Enum

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enUnitType
        enUnitTypeKilometres
    End Enum

    ''' <summary>
    ''' What every lookup answers besides its rows: whether it failed and why.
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

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class AddressResults
        Inherits ResultsBase
        Public Results() As Address
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class InterimResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class CombinedResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class NearestResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class StatisticsResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class LocationResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class CleanseResults
        Inherits ResultsBase
    End Class

    <XmlType([Namespace]:="PostcodeAnywhere2")> _
    Public Class ChangesResults
        Inherits ResultsBase
    End Class

    Public Delegate Sub BrowseCompletedEventHandler(ByVal sender As Object, ByVal e As BrowseCompletedEventArgs)

    Partial Public Class BrowseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestOutcodesCompletedEventHandler(ByVal sender As Object, ByVal e As NearestOutcodesCompletedEventArgs)

    Partial Public Class NearestOutcodesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestOutcodes_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestOutcodes_DataSetCompletedEventArgs)

    Partial Public Class NearestOutcodes_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestSectorsCompletedEventHandler(ByVal sender As Object, ByVal e As NearestSectorsCompletedEventArgs)

    Partial Public Class NearestSectorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestSectors_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestSectors_DataSetCompletedEventArgs)

    Partial Public Class NearestSectors_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPoBoxCompletedEventHandler(ByVal sender As Object, ByVal e As ByPoBoxCompletedEventArgs)

    Partial Public Class ByPoBoxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPoBox_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByPoBox_DataSetCompletedEventArgs)

    Partial Public Class ByPoBox_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodePostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodePostcodeCompletedEventArgs)

    Partial Public Class GeocodePostcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodePostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodePostcode_DataSetCompletedEventArgs)

    Partial Public Class GeocodePostcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodeAddressIdCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodeAddressIdCompletedEventArgs)

    Partial Public Class GeocodeAddressIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodeAddressId_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodeAddressId_DataSetCompletedEventArgs)

    Partial Public Class GeocodeAddressId_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodeAddressCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodeAddressCompletedEventArgs)

    Partial Public Class GeocodeAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub GeocodeAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As GeocodeAddress_DataSetCompletedEventArgs)

    Partial Public Class GeocodeAddress_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property
    End Class

    Public Delegate Sub ByBuilding_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuilding_CombinedCompletedEventArgs)

    Partial Public Class ByBuilding_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetKeyCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKeyCompletedEventArgs)

    Partial Public Class ByStreetKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKey_DataSetCompletedEventArgs)

    Partial Public Class ByStreetKey_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetKey_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKey_CombinedCompletedEventArgs)

    Partial Public Class ByStreetKey_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByLocalityKeyCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocalityKeyCompletedEventArgs)

    Partial Public Class ByLocalityKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByLocalityKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocalityKey_DataSetCompletedEventArgs)

    Partial Public Class ByLocalityKey_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByLocationCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocationCompletedEventArgs)

    Partial Public Class ByLocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByLocation_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocation_DataSetCompletedEventArgs)

    Partial Public Class ByLocation_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub LocationCompletedEventHandler(ByVal sender As Object, ByVal e As LocationCompletedEventArgs)

    Partial Public Class LocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As LocationResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), LocationResults)
            End Get
        End Property
    End Class

    Public Delegate Sub Location_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Location_DataSetCompletedEventArgs)

    Partial Public Class Location_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByFreeTextCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeTextCompletedEventArgs)

    Partial Public Class ByFreeTextCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByFreeText_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeText_DataSetCompletedEventArgs)

    Partial Public Class ByFreeText_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByFreeText_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeText_CombinedCompletedEventArgs)

    Partial Public Class ByFreeText_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub FetchAddress_SimpleCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddress_SimpleCompletedEventArgs)

    Partial Public Class FetchAddress_SimpleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddressResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), AddressResults)
            End Get
        End Property
    End Class

    Public Delegate Sub FetchAddressCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddressCompletedEventArgs)

    Partial Public Class FetchAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddressResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), AddressResults)
            End Get
        End Property
    End Class

    Public Delegate Sub FastAddressCompletedEventHandler(ByVal sender As Object, ByVal e As FastAddressCompletedEventArgs)

    Partial Public Class FastAddressCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddressResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), AddressResults)
            End Get
        End Property
    End Class

    Public Delegate Sub FetchAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddress_DataSetCompletedEventArgs)

    Partial Public Class FetchAddress_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub FastAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As FastAddress_DataSetCompletedEventArgs)

    Partial Public Class FastAddress_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub DistanceCompletedEventHandler(ByVal sender As Object, ByVal e As DistanceCompletedEventArgs)

    Partial Public Class DistanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Double)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As NearestPostcodeCompletedEventArgs)

    Partial Public Class NearestPostcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestPostcode_DataSetCompletedEventArgs)

    Partial Public Class NearestPostcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestCompletedEventHandler(ByVal sender As Object, ByVal e As NearestCompletedEventArgs)

    Partial Public Class NearestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub Nearest_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Nearest_DataSetCompletedEventArgs)

    Partial Public Class Nearest_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StoredNearestCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestCompletedEventArgs)

    Partial Public Class StoredNearestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StoredNearest_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearest_DataSetCompletedEventArgs)

    Partial Public Class StoredNearest_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestRadialCompletedEventHandler(ByVal sender As Object, ByVal e As NearestRadialCompletedEventArgs)

    Partial Public Class NearestRadialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub NearestRadial_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestRadial_DataSetCompletedEventArgs)

    Partial Public Class NearestRadial_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StoredNearestRadialCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestRadialCompletedEventArgs)

    Partial Public Class StoredNearestRadialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As NearestResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), NearestResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StoredNearestRadial_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestRadial_DataSetCompletedEventArgs)

    Partial Public Class StoredNearestRadial_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ChangesCompletedEventHandler(ByVal sender As Object, ByVal e As ChangesCompletedEventArgs)

    Partial Public Class ChangesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ChangesResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), ChangesResults)
            End Get
        End Property
    End Class

    Public Delegate Sub Changes_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Changes_DataSetCompletedEventArgs)

    Partial Public Class Changes_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub CleanseCompletedEventHandler(ByVal sender As Object, ByVal e As CleanseCompletedEventArgs)

    Partial Public Class CleanseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CleanseResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CleanseResults)
            End Get
        End Property
    End Class

    Public Delegate Sub Cleanse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Cleanse_DataSetCompletedEventArgs)

    Partial Public Class Cleanse_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub BatchCleanseCompletedEventHandler(ByVal sender As Object, ByVal e As BatchCleanseCompletedEventArgs)

    Partial Public Class BatchCleanseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddressResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), AddressResults)
            End Get
        End Property
    End Class

    Public Delegate Sub BatchCleanse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As BatchCleanse_DataSetCompletedEventArgs)

    Partial Public Class BatchCleanse_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub BatchFetchCompletedEventHandler(ByVal sender As Object, ByVal e As BatchFetchCompletedEventArgs)

    Partial Public Class BatchFetchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As AddressResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), AddressResults)
            End Get
        End Property
    End Class

    Public Delegate Sub BatchFetch_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As BatchFetch_DataSetCompletedEventArgs)

    Partial Public Class BatchFetch_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByPostcodeCompletedEventArgs)

    Partial Public Class StatisticsByPostcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatisticsResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), StatisticsResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByPostcode_DataSetCompletedEventArgs)

    Partial Public Class StatisticsByPostcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByOutcodeCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByOutcodeCompletedEventArgs)

    Partial Public Class StatisticsByOutcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatisticsResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), StatisticsResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByOutcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByOutcode_DataSetCompletedEventArgs)

    Partial Public Class StatisticsByOutcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsBySectorCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsBySectorCompletedEventArgs)

    Partial Public Class StatisticsBySectorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatisticsResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), StatisticsResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsBySector_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsBySector_DataSetCompletedEventArgs)

    Partial Public Class StatisticsBySector_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByStreetKeyCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByStreetKeyCompletedEventArgs)

    Partial Public Class StatisticsByStreetKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As StatisticsResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), StatisticsResults)
            End Get
        End Property
    End Class

    Public Delegate Sub StatisticsByStreetKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByStreetKey_DataSetCompletedEventArgs)

    Partial Public Class StatisticsByStreetKey_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub Browse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Browse_DataSetCompletedEventArgs)

    Partial Public Class Browse_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByAreaCompletedEventHandler(ByVal sender As Object, ByVal e As ByAreaCompletedEventArgs)

    Partial Public Class ByAreaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByArea_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByArea_DataSetCompletedEventArgs)

    Partial Public Class ByArea_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeCompletedEventArgs)

    Partial Public Class ByPostcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcode_DataSetCompletedEventArgs)

    Partial Public Class ByPostcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPostcode_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcode_CombinedCompletedEventArgs)

    Partial Public Class ByPostcode_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPostcodeFilteredCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeFilteredCompletedEventArgs)

    Partial Public Class ByPostcodeFilteredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByPostcodeFiltered_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeFiltered_DataSetCompletedEventArgs)

    Partial Public Class ByPostcodeFiltered_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByCoordinatesCompletedEventHandler(ByVal sender As Object, ByVal e As ByCoordinatesCompletedEventArgs)

    Partial Public Class ByCoordinatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByCoordinates_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByCoordinates_DataSetCompletedEventArgs)

    Partial Public Class ByCoordinates_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByOutcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ByOutcodeCompletedEventArgs)

    Partial Public Class ByOutcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByOutcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByOutcode_DataSetCompletedEventArgs)

    Partial Public Class ByOutcode_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByOrganisationCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisationCompletedEventArgs)

    Partial Public Class ByOrganisationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByOrganisation_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisation_DataSetCompletedEventArgs)

    Partial Public Class ByOrganisation_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByOrganisation_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisation_CombinedCompletedEventArgs)

    Partial Public Class ByOrganisation_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetCompletedEventArgs)

    Partial Public Class ByStreetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreet_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreet_DatasetCompletedEventArgs)

    Partial Public Class ByStreet_DatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetFilteredCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetFilteredCompletedEventArgs)

    Partial Public Class ByStreetFilteredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreetFiltered_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetFiltered_DatasetCompletedEventArgs)

    Partial Public Class ByStreetFiltered_DatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Delegate Sub ByStreet_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreet_CombinedCompletedEventArgs)

    Partial Public Class ByStreet_CombinedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As CombinedResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), CombinedResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByBuildingCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuildingCompletedEventArgs)

    Partial Public Class ByBuildingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As InterimResults
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), InterimResults)
            End Get
        End Property
    End Class

    Public Delegate Sub ByBuilding_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuilding_DatasetCompletedEventArgs)

    Partial Public Class ByBuilding_DatasetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class


    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Overloads Sub NearestSectors_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.NearestSectors_DataSetOperationCompleted Is Nothing) Then
                Me.NearestSectors_DataSetOperationCompleted = AddressOf Me.OnNearestSectors_DataSetOperationCompleted
            End If
            Me.InvokeAsync("NearestSectors_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestSectors_DataSetOperationCompleted, userState)
        End Sub

        Private Sub OnNearestSectors_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestSectors_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestSectors_DataSetCompleted(Me, New NearestSectors_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' True for an address on this machine above the reserved ports, which the constructor
        ''' and the Url setter treat as a local service.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing) OrElse (url Is String.Empty)) Then
                Return False
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024) AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

End Namespace
