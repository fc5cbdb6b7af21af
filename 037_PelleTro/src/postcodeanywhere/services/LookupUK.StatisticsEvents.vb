' Declares the completion events of a SOAP HTTP web-service client, one per operation and result
' form, for nearest-point, change, cleanse, batch and statistics calls. The events come in pairs,
' a plain one and a _DataSet one, and each has its own handler delegate type. Since this is one
' part of a Partial class, only code inside LookupUK can raise them.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Subscribers attach with AddHandler or through a WithEvents field; raising an event that
        ''' has no handlers does nothing and throws nothing.
        ''' </summary>
        Public Event StoredNearestCompleted As StoredNearestCompletedEventHandler
        
        Public Event StoredNearest_DataSetCompleted As StoredNearest_DataSetCompletedEventHandler
        
        Public Event NearestRadialCompleted As NearestRadialCompletedEventHandler
        
        Public Event NearestRadial_DataSetCompleted As NearestRadial_DataSetCompletedEventHandler
        
        Public Event StoredNearestRadialCompleted As StoredNearestRadialCompletedEventHandler
        
        Public Event StoredNearestRadial_DataSetCompleted As StoredNearestRadial_DataSetCompletedEventHandler
        
        Public Event ChangesCompleted As ChangesCompletedEventHandler
        
        ''' <summary>
        ''' Each _DataSet event is separate from its plain partner, so a handler on ChangesCompleted
        ''' never receives the Changes_DataSet completion.
        ''' </summary>
        Public Event Changes_DataSetCompleted As Changes_DataSetCompletedEventHandler
        
        Public Event CleanseCompleted As CleanseCompletedEventHandler
        
        Public Event Cleanse_DataSetCompleted As Cleanse_DataSetCompletedEventHandler
        
        Public Event BatchCleanseCompleted As BatchCleanseCompletedEventHandler
        
        Public Event BatchCleanse_DataSetCompleted As BatchCleanse_DataSetCompletedEventHandler
        
        Public Event BatchFetchCompleted As BatchFetchCompletedEventHandler
        
        Public Event BatchFetch_DataSetCompleted As BatchFetch_DataSetCompletedEventHandler
        
        Public Event StatisticsByPostcodeCompleted As StatisticsByPostcodeCompletedEventHandler
        
        Public Event StatisticsByPostcode_DataSetCompleted As StatisticsByPostcode_DataSetCompletedEventHandler
        
        Public Event StatisticsByOutcodeCompleted As StatisticsByOutcodeCompletedEventHandler
        
        Public Event StatisticsByOutcode_DataSetCompleted As StatisticsByOutcode_DataSetCompletedEventHandler
        
        Public Event StatisticsBySectorCompleted As StatisticsBySectorCompletedEventHandler
        
        Public Event StatisticsBySector_DataSetCompleted As StatisticsBySector_DataSetCompletedEventHandler
        
        Public Event StatisticsByStreetKeyCompleted As StatisticsByStreetKeyCompletedEventHandler
        
        ''' <summary>
        ''' Several handlers may subscribe to one event; the multicast delegate calls them in the
        ''' order they were added.
        ''' </summary>
        Public Event StatisticsByStreetKey_DataSetCompleted As StatisticsByStreetKey_DataSetCompletedEventHandler
        
    End Class
    
End Namespace
