' Declares, on the partial SOAP client class LookupUK, one public event per named lookup variant,
' each typed by its own handler delegate. Callers hold one proxy instance, which inherits
' SoapHttpClientProtocol, and attach handlers to its events. Only code inside LookupUK can raise
' these events, using RaiseEvent. Option Strict Off allows late binding and implicit narrowing
' conversions in this file.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each handler type is a delegate whose signature fixes what subscribers receive. A
        ''' handler added with AddHandler stays attached to this proxy until RemoveHandler removes
        ''' it.
        ''' </summary>
        Public Event ByBuilding_CombinedCompleted As ByBuilding_CombinedCompletedEventHandler
        
        Public Event ByStreetKeyCompleted As ByStreetKeyCompletedEventHandler
        
        ''' <summary>
        ''' The _DataSet and _Combined suffixes mark separate variants of one lookup, and each has
        ''' its own event. Raising one variant's event never invokes handlers attached to another.
        ''' </summary>
        Public Event ByStreetKey_DataSetCompleted As ByStreetKey_DataSetCompletedEventHandler
        
        Public Event ByStreetKey_CombinedCompleted As ByStreetKey_CombinedCompletedEventHandler
        
        Public Event ByLocalityKeyCompleted As ByLocalityKeyCompletedEventHandler
        
        Public Event ByLocalityKey_DataSetCompleted As ByLocalityKey_DataSetCompletedEventHandler
        
        Public Event ByLocationCompleted As ByLocationCompletedEventHandler
        
        Public Event ByLocation_DataSetCompleted As ByLocation_DataSetCompletedEventHandler
        
        Public Event LocationCompleted As LocationCompletedEventHandler
        
        Public Event Location_DataSetCompleted As Location_DataSetCompletedEventHandler
        
        Public Event ByFreeTextCompleted As ByFreeTextCompletedEventHandler
        
        Public Event ByFreeText_DataSetCompleted As ByFreeText_DataSetCompletedEventHandler
        
        Public Event ByFreeText_CombinedCompleted As ByFreeText_CombinedCompletedEventHandler
        
        Public Event FetchAddress_SimpleCompleted As FetchAddress_SimpleCompletedEventHandler
        
        ''' <summary>
        ''' FetchAddressCompleted and FastAddressCompleted are distinct events despite their similar
        ''' names.
        ''' </summary>
        Public Event FetchAddressCompleted As FetchAddressCompletedEventHandler
        
        Public Event FastAddressCompleted As FastAddressCompletedEventHandler
        
        Public Event FetchAddress_DataSetCompleted As FetchAddress_DataSetCompletedEventHandler
        
        Public Event FastAddress_DataSetCompleted As FastAddress_DataSetCompletedEventHandler
        
        Public Event DistanceCompleted As DistanceCompletedEventHandler
        
        Public Event NearestPostcodeCompleted As NearestPostcodeCompletedEventHandler
        
        Public Event NearestPostcode_DataSetCompleted As NearestPostcode_DataSetCompletedEventHandler
        
        Public Event NearestCompleted As NearestCompletedEventHandler
        
        ''' <summary>
        ''' To add an operation variant, declare its event here in the same pattern, with a matching
        ''' handler delegate type.
        ''' </summary>
        Public Event Nearest_DataSetCompleted As Nearest_DataSetCompletedEventHandler
        
    End Class
    
End Namespace
