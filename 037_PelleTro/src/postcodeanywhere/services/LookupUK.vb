' Wraps a SOAP web service as a client class built on SoapHttpClientProtocol, with a delegate
' field per service operation, a BrowseCompleted event, and a constructor plus two shadowed
' properties that coordinate the endpoint URL with default credentials. The constructor sets the
' endpoint and records whether the credential choice was made implicitly. The Url setter reads
' that record and can switch default credentials off when the endpoint moves. The
' UseDefaultCredentials setter marks the choice as explicit, so later Url changes leave it alone.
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
        ''' Each of these fields is typed as a SendOrPostCallback, the delegate type used to pass
        ''' work to a SynchronizationContext; they come in pairs such as Browse and Browse_DataSet,
        ''' with a third _Combined field for some operations, one field per service operation name.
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
        
        ''' <summary>
        ''' Location and its DataSet variant get their own fields, separate from ByLocation above,
        ''' so each operation name keeps its own callback slot.
        ''' </summary>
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
        ''' True when the credential setting should be treated as the caller's choice; Url
        ''' assignments consult it before changing credentials, and only the constructor ever sets
        ''' it False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run before Url is assigned, because the assignment below
            ' goes through the shadowed Url setter, which reads base state.
            MyBase.New
            ' This assignment uses the shadowed setter; at this point the flag is still False, but
            ' the setter only acts when the previous base URL passes the local check, so the
            ' starting URL decides nothing here.
            Me.Url = "http://services.postcodeanywhere.co.uk/uk/lookup.asmx"
            ' When IsLocalFileSystemWebService returns True for the starting URL, default
            ' credentials are switched on as an implicit default rather than a caller decision.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which sets the flag
                ' to True as a side effect, so the next line must run after it to reset the flag.
                Me.UseDefaultCredentials = true
                ' Resetting to False marks the credentials as implicit; with the two lines
                ' swapped, the setter would leave the flag True and later Url changes would never
                ' undo the credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is set True, so later Url assignments
                ' never touch UseDefaultCredentials unless the caller changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for references typed as this class; an assignment
        ''' through a SoapHttpClientProtocol reference skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: built with a URL that passes the local
                ' check (credentials on, flag False), then given a URL that fails it, the
                ' credentials are cleared. If the caller had set UseDefaultCredentials at any
                ' point, the flag is True and nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing through MyBase avoids the shadowed setter, so turning credentials
                    ' off here does not mark them as explicit, and a later move back to a local
                    ' URL leaves them off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is overwritten only after the test, because the test needs the
                ' previous value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows this base property so that any assignment through this class also records that
        ''' the caller chose the credential setting.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once True, the flag stays True for the object's lifetime, because only the
                ' constructor sets it False. Every later Url change then keeps whatever credential
                ' setting the caller chose.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event BrowseCompleted As BrowseCompletedEventHandler
        
    End Class
    
End Namespace
