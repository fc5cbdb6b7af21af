' Defines a SOAP-over-HTTP client proxy class for an address and postcode lookup web service,
' built on the framework's SoapHttpClientProtocol. It declares one SendOrPostCallback slot per
' service operation name and a BrowseCompleted event. The constructor fixes the endpoint address,
' and two shadowed properties, Url and UseDefaultCredentials, share the private flag
' useDefaultCredentialsSetExplicitly. That flag records whether credentials were chosen by the
' caller, so that moving the client from a local file-system endpoint to a remote one drops
' default credentials unless the caller asked for them. The constructor must run before either
' property is used, because it seeds that flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LookupUKSoap", [Namespace]:="PostcodeAnywhere2")>  _
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field from here down is a SendOrPostCallback, a delegate that takes a single Object
        ''' state argument, and there is one per operation name, several with _DataSet or _Combined
        ''' variants; they start as Nothing because nothing in this class assigns them.
        ''' </summary>
        Private BrowseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Browse_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByAreaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByArea_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPostcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPostcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPostcode_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPostcodeFilteredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPostcodeFiltered_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByCoordinatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByCoordinates_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByOutcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByOutcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByOrganisationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByOrganisation_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByOrganisation_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreet_DatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetFilteredOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetFiltered_DatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreet_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByBuildingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByBuilding_DatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByBuilding_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetKey_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByStreetKey_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByLocalityKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByLocalityKey_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByLocation_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Location_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByFreeTextOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByFreeText_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByFreeText_CombinedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchAddress_SimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FastAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchAddress_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FastAddress_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DistanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestPostcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestPostcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Nearest_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StoredNearestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StoredNearest_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestRadialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestRadial_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StoredNearestRadialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StoredNearestRadial_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Changes_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CleanseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Cleanse_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BatchCleanseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BatchCleanse_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BatchFetchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BatchFetch_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByPostcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByPostcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByOutcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByOutcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsBySectorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsBySector_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByStreetKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StatisticsByStreetKey_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestOutcodesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestOutcodes_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestSectorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NearestSectors_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPoBoxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ByPoBox_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodePostcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodePostcode_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodeAddressIdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodeAddressId_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodeAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GeocodeAddress_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shared between the constructor and both shadowed properties; True means the caller (or
        ''' the constructor, for a remote endpoint) has settled the credential choice, so later Url
        ''' changes must leave UseDefaultCredentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowed Url setter rather than MyBase.Url, so the setter's
            ' credential check runs even here, while the flag still holds its default False.
            Me.Url = "http://services.postcodeanywhere.co.uk/uk/lookup.asmx"
            ' The base class decides whether the address is a local file-system path; for the
            ' fixed remote address set just above, the Else branch is taken.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through Me.UseDefaultCredentials sets the flag to True as a side effect,
                ' which is why the next line must come after it and reset the flag to False;
                ' swapping the two lines would leave the choice marked as explicit.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the credential setting is treated as final, so any later
                ' Url change, even to a local path, never alters UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so the credential tracking only applies when the object
        ''' is used through a LookupUK reference; code holding it as the base type sets the base Url
        ''' directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests MyBase.Url, the old address, before it is replaced; assigning first would
                ' compare the new value with itself. Example: old address local, flag False
                ' (constructor path), new address remote, so all three tests pass and default
                ' credentials are switched off. If the caller had set UseDefaultCredentials at any
                ' point, the flag is True and nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written to MyBase rather than Me so the flag is not flipped to True; the
                    ' credentials stay marked as implicit, and a later move between addresses is
                    ' still judged by the same rule.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url: only assignments made through this class are
        ''' recorded in the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment counts as explicit, including setting False or writing the value
                ' it already has, so after this the Url setter never touches credentials again for
                ' this instance.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event BrowseCompleted As BrowseCompletedEventHandler
        
    End Class
    
End Namespace
