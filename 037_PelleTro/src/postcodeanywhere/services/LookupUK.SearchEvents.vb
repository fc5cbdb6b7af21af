' Declares the completion events of a SOAP HTTP client class for UK lookups: one event per
' operation and result shape (plain, DataSet, Combined or Filtered). Each event has its own
' delegate type, and that delegate sets the signature its handlers must match. The events hold no
' state. A handler receives an event only if it is attached, through AddHandler or a WithEvents
' field with Handles, before that event is raised.
Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Browse has only a DataSet-shaped event, while most ByX operations pair a plain event
        ''' with a DataSet one.
        ''' </summary>
        Public Event Browse_DataSetCompleted As Browse_DataSetCompletedEventHandler
        
        Public Event ByAreaCompleted As ByAreaCompletedEventHandler
        
        Public Event ByArea_DataSetCompleted As ByArea_DataSetCompletedEventHandler
        
        Public Event ByPostcodeCompleted As ByPostcodeCompletedEventHandler
        
        Public Event ByPostcode_DataSetCompleted As ByPostcode_DataSetCompletedEventHandler
        
        ''' <summary>
        ''' Combined events are declared only for the postcode, organisation and street lookups.
        ''' </summary>
        Public Event ByPostcode_CombinedCompleted As ByPostcode_CombinedCompletedEventHandler
        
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
        ''' Visual Basic ignores case in identifiers, so the Dataset spelling used here and DataSet
        ''' used elsewhere make no difference when handlers name these events.
        ''' </summary>
        Public Event ByStreet_DatasetCompleted As ByStreet_DatasetCompletedEventHandler
        
        Public Event ByStreetFilteredCompleted As ByStreetFilteredCompletedEventHandler
        
        Public Event ByStreetFiltered_DatasetCompleted As ByStreetFiltered_DatasetCompletedEventHandler
        
        Public Event ByStreet_CombinedCompleted As ByStreet_CombinedCompletedEventHandler
        
        Public Event ByBuildingCompleted As ByBuildingCompletedEventHandler
        
        Public Event ByBuilding_DatasetCompleted As ByBuilding_DatasetCompletedEventHandler
        
    End Class
    
End Namespace
