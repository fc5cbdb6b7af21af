' Declares completion events on the LookupUK SOAP client, one for each lookup variant. Each event
' uses its own handler delegate, so subscribers receive that variant's own argument shape. Callers
' attach with AddHandler or through a WithEvents field. A handler sees only the raisings that
' happen after it is attached.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Browse has only a DataSet-shaped completion event here, with no plain Browse
        ''' counterpart.
        ''' </summary>
        Public Event Browse_DataSetCompleted As Browse_DataSetCompletedEventHandler
        
        Public Event ByAreaCompleted As ByAreaCompletedEventHandler
        
        Public Event ByArea_DataSetCompleted As ByArea_DataSetCompletedEventHandler
        
        ''' <summary>
        ''' ByPostcode has three completion events: plain, _DataSet and _Combined. A handler on one
        ''' is not called when another of the three is raised.
        ''' </summary>
        Public Event ByPostcodeCompleted As ByPostcodeCompletedEventHandler
        
        Public Event ByPostcode_DataSetCompleted As ByPostcode_DataSetCompletedEventHandler
        
        Public Event ByPostcode_CombinedCompleted As ByPostcode_CombinedCompletedEventHandler
        
        ''' <summary>
        ''' The filtered variants get their own delegate types, separate from the unfiltered
        ''' ByPostcode ones.
        ''' </summary>
        Public Event ByPostcodeFilteredCompleted As ByPostcodeFilteredCompletedEventHandler
        
        Public Event ByPostcodeFiltered_DataSetCompleted As ByPostcodeFiltered_DataSetCompletedEventHandler
        
        Public Event ByCoordinatesCompleted As ByCoordinatesCompletedEventHandler
        
        Public Event ByCoordinates_DataSetCompleted As ByCoordinates_DataSetCompletedEventHandler
        
        Public Event ByOutcodeCompleted As ByOutcodeCompletedEventHandler
        
        Public Event ByOutcode_DataSetCompleted As ByOutcode_DataSetCompletedEventHandler
        
        Public Event ByOrganisationCompleted As ByOrganisationCompletedEventHandler
        
        Public Event ByOrganisation_DataSetCompleted As ByOrganisation_DataSetCompletedEventHandler
        
        Public Event ByOrganisation_CombinedCompleted As ByOrganisation_CombinedCompletedEventHandler
        
        Public Event ByStreetCompleted As ByStreetCompletedEventHandler
        
        ''' <summary>
        ''' This event is spelled Dataset, not DataSet as above. Visual Basic matches names
        ''' case-insensitively, but string-based lookups such as reflection may not.
        ''' </summary>
        Public Event ByStreet_DatasetCompleted As ByStreet_DatasetCompletedEventHandler
        
        Public Event ByStreetFilteredCompleted As ByStreetFilteredCompletedEventHandler
        
        Public Event ByStreetFiltered_DatasetCompleted As ByStreetFiltered_DatasetCompletedEventHandler
        
        Public Event ByStreet_CombinedCompleted As ByStreet_CombinedCompletedEventHandler
        
        Public Event ByBuildingCompleted As ByBuildingCompletedEventHandler
        
        ''' <summary>
        ''' ByBuilding has plain and Dataset completion events, but no Combined or Filtered one.
        ''' </summary>
        Public Event ByBuilding_DatasetCompleted As ByBuilding_DatasetCompletedEventHandler
        
    End Class
    
End Namespace
