Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services

    ' The pieces of the LookupUK client that no other file holds: the NearestSectors_DataSet
    ' overload that takes userState with its completion callback, the local-address check the
    ' Url property uses, the enums and result classes the operations pass, and one completion
    ' delegate and event-argument class per event. Nothing in the till calls the client, so the
    ' result classes carry no members and each enum holds the values its parameter names
    ' (Datum, Units, Language, ContentType) point to.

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

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function

    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enLanguage
        enLanguageEnglish
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enContentType
        enContentGeographicAddress
        enContentExpandedAddress
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enDatum
        enDatumOSGB36
        enDatumWGS84
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Enum enUnitType
        enUnitKilometres
        enUnitMiles
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class AddressResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class ChangesResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class CleanseResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class CombinedResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class InterimResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class LocationResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class NearestResults
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="PostcodeAnywhere2")> _
    Public Class StatisticsResults
    End Class

    ' Every operation's event arguments hold the reply array; Result reads element 0 as the
    ' operation's return type.
    Public Class LookupUKCompletedEventArgs(Of T)
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As T
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), T)
            End Get
        End Property
    End Class

    Public Delegate Sub Browse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Browse_DataSetCompletedEventArgs)
    Public Class Browse_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByAreaCompletedEventHandler(ByVal sender As Object, ByVal e As ByAreaCompletedEventArgs)
    Public Class ByAreaCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByArea_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByArea_DataSetCompletedEventArgs)
    Public Class ByArea_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeCompletedEventArgs)
    Public Class ByPostcodeCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcode_DataSetCompletedEventArgs)
    Public Class ByPostcode_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPostcode_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcode_CombinedCompletedEventArgs)
    Public Class ByPostcode_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPostcodeFilteredCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeFilteredCompletedEventArgs)
    Public Class ByPostcodeFilteredCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPostcodeFiltered_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByPostcodeFiltered_DataSetCompletedEventArgs)
    Public Class ByPostcodeFiltered_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByCoordinatesCompletedEventHandler(ByVal sender As Object, ByVal e As ByCoordinatesCompletedEventArgs)
    Public Class ByCoordinatesCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByCoordinates_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByCoordinates_DataSetCompletedEventArgs)
    Public Class ByCoordinates_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByOutcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ByOutcodeCompletedEventArgs)
    Public Class ByOutcodeCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByOutcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByOutcode_DataSetCompletedEventArgs)
    Public Class ByOutcode_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByOrganisationCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisationCompletedEventArgs)
    Public Class ByOrganisationCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByOrganisation_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisation_DataSetCompletedEventArgs)
    Public Class ByOrganisation_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByOrganisation_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByOrganisation_CombinedCompletedEventArgs)
    Public Class ByOrganisation_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetCompletedEventArgs)
    Public Class ByStreetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreet_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreet_DatasetCompletedEventArgs)
    Public Class ByStreet_DatasetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetFilteredCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetFilteredCompletedEventArgs)
    Public Class ByStreetFilteredCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetFiltered_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetFiltered_DatasetCompletedEventArgs)
    Public Class ByStreetFiltered_DatasetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreet_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreet_CombinedCompletedEventArgs)
    Public Class ByStreet_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByBuildingCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuildingCompletedEventArgs)
    Public Class ByBuildingCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByBuilding_DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuilding_DatasetCompletedEventArgs)
    Public Class ByBuilding_DatasetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByBuilding_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByBuilding_CombinedCompletedEventArgs)
    Public Class ByBuilding_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetKeyCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKeyCompletedEventArgs)
    Public Class ByStreetKeyCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKey_DataSetCompletedEventArgs)
    Public Class ByStreetKey_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByStreetKey_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByStreetKey_CombinedCompletedEventArgs)
    Public Class ByStreetKey_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByLocalityKeyCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocalityKeyCompletedEventArgs)
    Public Class ByLocalityKeyCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByLocalityKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocalityKey_DataSetCompletedEventArgs)
    Public Class ByLocalityKey_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByLocationCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocationCompletedEventArgs)
    Public Class ByLocationCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByLocation_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByLocation_DataSetCompletedEventArgs)
    Public Class ByLocation_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub LocationCompletedEventHandler(ByVal sender As Object, ByVal e As LocationCompletedEventArgs)
    Public Class LocationCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of LocationResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub Location_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Location_DataSetCompletedEventArgs)
    Public Class Location_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByFreeTextCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeTextCompletedEventArgs)
    Public Class ByFreeTextCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByFreeText_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeText_DataSetCompletedEventArgs)
    Public Class ByFreeText_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByFreeText_CombinedCompletedEventHandler(ByVal sender As Object, ByVal e As ByFreeText_CombinedCompletedEventArgs)
    Public Class ByFreeText_CombinedCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CombinedResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub FetchAddress_SimpleCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddress_SimpleCompletedEventArgs)
    Public Class FetchAddress_SimpleCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of AddressResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub FetchAddressCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddressCompletedEventArgs)
    Public Class FetchAddressCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of AddressResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub FastAddressCompletedEventHandler(ByVal sender As Object, ByVal e As FastAddressCompletedEventArgs)
    Public Class FastAddressCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of AddressResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub FetchAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As FetchAddress_DataSetCompletedEventArgs)
    Public Class FetchAddress_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub FastAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As FastAddress_DataSetCompletedEventArgs)
    Public Class FastAddress_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub DistanceCompletedEventHandler(ByVal sender As Object, ByVal e As DistanceCompletedEventArgs)
    Public Class DistanceCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of Double)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As NearestPostcodeCompletedEventArgs)
    Public Class NearestPostcodeCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of NearestResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestPostcode_DataSetCompletedEventArgs)
    Public Class NearestPostcode_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestCompletedEventHandler(ByVal sender As Object, ByVal e As NearestCompletedEventArgs)
    Public Class NearestCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub Nearest_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Nearest_DataSetCompletedEventArgs)
    Public Class Nearest_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StoredNearestCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestCompletedEventArgs)
    Public Class StoredNearestCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of NearestResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StoredNearest_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearest_DataSetCompletedEventArgs)
    Public Class StoredNearest_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestRadialCompletedEventHandler(ByVal sender As Object, ByVal e As NearestRadialCompletedEventArgs)
    Public Class NearestRadialCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestRadial_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestRadial_DataSetCompletedEventArgs)
    Public Class NearestRadial_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StoredNearestRadialCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestRadialCompletedEventArgs)
    Public Class StoredNearestRadialCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of NearestResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StoredNearestRadial_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StoredNearestRadial_DataSetCompletedEventArgs)
    Public Class StoredNearestRadial_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ChangesCompletedEventHandler(ByVal sender As Object, ByVal e As ChangesCompletedEventArgs)
    Public Class ChangesCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of ChangesResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub Changes_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Changes_DataSetCompletedEventArgs)
    Public Class Changes_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub CleanseCompletedEventHandler(ByVal sender As Object, ByVal e As CleanseCompletedEventArgs)
    Public Class CleanseCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of CleanseResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub Cleanse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As Cleanse_DataSetCompletedEventArgs)
    Public Class Cleanse_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub BatchCleanseCompletedEventHandler(ByVal sender As Object, ByVal e As BatchCleanseCompletedEventArgs)
    Public Class BatchCleanseCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub BatchCleanse_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As BatchCleanse_DataSetCompletedEventArgs)
    Public Class BatchCleanse_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub BatchFetchCompletedEventHandler(ByVal sender As Object, ByVal e As BatchFetchCompletedEventArgs)
    Public Class BatchFetchCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub BatchFetch_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As BatchFetch_DataSetCompletedEventArgs)
    Public Class BatchFetch_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of String)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByPostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByPostcodeCompletedEventArgs)
    Public Class StatisticsByPostcodeCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of StatisticsResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByPostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByPostcode_DataSetCompletedEventArgs)
    Public Class StatisticsByPostcode_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByOutcodeCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByOutcodeCompletedEventArgs)
    Public Class StatisticsByOutcodeCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of StatisticsResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByOutcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByOutcode_DataSetCompletedEventArgs)
    Public Class StatisticsByOutcode_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsBySectorCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsBySectorCompletedEventArgs)
    Public Class StatisticsBySectorCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of StatisticsResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsBySector_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsBySector_DataSetCompletedEventArgs)
    Public Class StatisticsBySector_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByStreetKeyCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByStreetKeyCompletedEventArgs)
    Public Class StatisticsByStreetKeyCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of StatisticsResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub StatisticsByStreetKey_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As StatisticsByStreetKey_DataSetCompletedEventArgs)
    Public Class StatisticsByStreetKey_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestOutcodesCompletedEventHandler(ByVal sender As Object, ByVal e As NearestOutcodesCompletedEventArgs)
    Public Class NearestOutcodesCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of NearestResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestOutcodes_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestOutcodes_DataSetCompletedEventArgs)
    Public Class NearestOutcodes_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestSectorsCompletedEventHandler(ByVal sender As Object, ByVal e As NearestSectorsCompletedEventArgs)
    Public Class NearestSectorsCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of NearestResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub NearestSectors_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As NearestSectors_DataSetCompletedEventArgs)
    Public Class NearestSectors_DataSetCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of System.Data.DataSet)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
    Public Delegate Sub ByPoBoxCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub ByPoBox_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodePostcodeCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodePostcode_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodeAddressIdCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodeAddressId_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodeAddressCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub GeocodeAddress_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub BrowseCompletedEventHandler(ByVal sender As Object, ByVal e As BrowseCompletedEventArgs)
    Public Class BrowseCompletedEventArgs
        Inherits LookupUKCompletedEventArgs(Of InterimResults)
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
End Namespace
