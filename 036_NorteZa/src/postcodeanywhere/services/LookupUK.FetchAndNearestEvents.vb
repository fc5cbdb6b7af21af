Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event ByBuilding_CombinedCompleted As ByBuilding_CombinedCompletedEventHandler
        
        '''<remarks/>
        Public Event ByStreetKeyCompleted As ByStreetKeyCompletedEventHandler
        
        '''<remarks/>
        Public Event ByStreetKey_DataSetCompleted As ByStreetKey_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event ByStreetKey_CombinedCompleted As ByStreetKey_CombinedCompletedEventHandler
        
        '''<remarks/>
        Public Event ByLocalityKeyCompleted As ByLocalityKeyCompletedEventHandler
        
        '''<remarks/>
        Public Event ByLocalityKey_DataSetCompleted As ByLocalityKey_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event ByLocationCompleted As ByLocationCompletedEventHandler
        
        '''<remarks/>
        Public Event ByLocation_DataSetCompleted As ByLocation_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event LocationCompleted As LocationCompletedEventHandler
        
        '''<remarks/>
        Public Event Location_DataSetCompleted As Location_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event ByFreeTextCompleted As ByFreeTextCompletedEventHandler
        
        '''<remarks/>
        Public Event ByFreeText_DataSetCompleted As ByFreeText_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event ByFreeText_CombinedCompleted As ByFreeText_CombinedCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchAddress_SimpleCompleted As FetchAddress_SimpleCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchAddressCompleted As FetchAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event FastAddressCompleted As FastAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchAddress_DataSetCompleted As FetchAddress_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event FastAddress_DataSetCompleted As FastAddress_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event DistanceCompleted As DistanceCompletedEventHandler
        
        '''<remarks/>
        Public Event NearestPostcodeCompleted As NearestPostcodeCompletedEventHandler
        
        '''<remarks/>
        Public Event NearestPostcode_DataSetCompleted As NearestPostcode_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event NearestCompleted As NearestCompletedEventHandler
        
        '''<remarks/>
        Public Event Nearest_DataSetCompleted As Nearest_DataSetCompletedEventHandler
        
    End Class
    
End Namespace
