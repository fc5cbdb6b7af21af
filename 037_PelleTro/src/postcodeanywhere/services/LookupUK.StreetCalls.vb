' Provides client-side calls to a remote SOAP lookup service for searches by street, building,
' street key and locality key. Each search comes in up to three forms: a blocking call, a
' Begin/End pair built on IAsyncResult, and event-based Async overloads that report back through a
' matching Completed event. Every form packs its arguments into an object array whose order must
' mirror the parameter list of the attributed method with the same operation name. The array goes
' to the SoapHttpClientProtocol base class, and element zero of the returned array is cast to
' InterimResults, CombinedResults or DataSet. Event-based calls keep one callback field per
' operation, created on first use and then reused, and raise their event only while a handler is
' attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub ByStreetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion callback for ByStreet is created only on the first event-based call
            ' and cached in this field, so later calls on the same client reuse one delegate
            ' instead of allocating a new one each time.
            If (Me.ByStreetOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below. InvokeAsync will post the finished
                ' call to it, passing an InvokeCompletedEventArgs boxed as Object.
                Me.ByStreetOperationCompleted = AddressOf Me.OnByStreetOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class sends the request and then calls the
            ' cached callback through the synchronization context current at this call, so a
            ' Windows Forms caller receives the event on its UI thread. userState is passed
            ' through unchanged so callers can tell overlapping requests apart.
            Me.InvokeAsync("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByStreetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The finished ByStreet call arrives here. The parameter is typed Object because the
        ''' SendOrPostCallback delegate that InvokeAsync takes has that signature.
        ''' </summary>
        Private Sub OnByStreetOperationCompleted(ByVal arg As Object)
            ' ByStreetCompletedEvent is the hidden backing field that Visual Basic creates for the
            ' ByStreetCompleted event. It is Nothing when no handler is attached, and in that case
            ' the outcome, including any error, is dropped without building an args object.
            If (Not (Me.ByStreetCompletedEvent) Is Nothing) Then
                ' The cast holds for calls started through the cached callback, because
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A failed
                ' request does not throw on this path; it arrives with Error set, so handlers must
                ' check Error before using any result.
                RaiseEvent ByStreetCompleted(Me, New ByStreetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet_Dataset(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Invoke blocks until the response arrives. The base class looks up the method with
            ' this name and reads its SoapDocumentMethod attribute to build the wrapped, literal
            ' envelope. The six values are written as child elements in array order, and a SOAP
            ' fault comes back as an exception thrown from this call.
            Dim results() As Object = Me.Invoke("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Element zero is the return value, and any out or ref values would follow it. An
            ' empty response gives Nothing here, not an empty DataSet, so callers should test for
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreet_Dataset(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same ByStreet_Dataset request without blocking and returns the
            ' IAsyncResult that must later go to EndByStreet_Dataset. The callback, if given, runs
            ' when the call finishes, and asyncState comes back as the result's AsyncState.
            Return Me.BeginInvoke("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreet_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the request is still running and rethrows any error it met.
            ' Failures of a Begin call therefore surface only here, so every Begin needs a
            ' matching End.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking form: element zero is cast to DataSet, or Nothing
            ' when no value was returned.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreet_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState. Completion events from this overload carry no caller
            ' token, so several outstanding calls made through it cannot be told apart in the
            ' handler.
            Me.ByStreet_DatasetAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreet_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Each operation has its own cached callback field, so completing a ByStreet_Dataset
            ' call raises only ByStreet_DatasetCompleted and never another operation's event.
            If (Me.ByStreet_DatasetOperationCompleted Is Nothing) Then
                ' Lazy binding as in ByStreetAsync: the delegate is created once per client
                ' instance and reused on every later call.
                Me.ByStreet_DatasetOperationCompleted = AddressOf Me.OnByStreet_DatasetOperationCompleted
            End If
            ' The operation name passed here selects the attributed ByStreet_Dataset method above
            ' as the message description. Renaming one without the other would make the base class
            ' fail to find the method at run time.
            Me.InvokeAsync("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByStreet_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the context captured by ByStreet_DatasetAsync once the request finishes or
        ''' fails.
        ''' </summary>
        Private Sub OnByStreet_DatasetOperationCompleted(ByVal arg As Object)
            ' Checks the compiler-made backing field of ByStreet_DatasetCompleted. With no
            ' subscriber the outcome is discarded.
            If (Not (Me.ByStreet_DatasetCompletedEvent) Is Nothing) Then
                ' The argument is the InvokeCompletedEventArgs that InvokeAsync posts to its
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied as given. A handler that reads the result without
                ' checking Error may act on a failed call.
                RaiseEvent ByStreet_DatasetCompleted(Me, New ByStreet_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetFiltered", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetFiltered(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Same argument shape as ByStreet, except that the third element is the Building
            ' string instead of the Fuzzy flag. The array order must match this method's parameter
            ' list for the values to land under the right element names.
            Dim results() As Object = Me.Invoke("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to InterimResults. With Option Strict Off a wrong type still
            ' compiles, but this CType throws InvalidCastException at run time.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreetFiltered(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of ByStreetFiltered. Pass the returned IAsyncResult to
            ' EndByStreetFiltered, which is where any failure is rethrown.
            Return Me.BeginInvoke("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreetFiltered(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Blocks until the request started by BeginByStreetFiltered finishes. A result from a
            ' different Begin call must not be passed here, because the result type would not
            ' match.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks element zero as InterimResults, as the blocking form does.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreetFilteredAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Delegates to the full overload with Nothing as userState.
            Me.ByStreetFilteredAsync(Street, Town, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreetFilteredAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the ByStreetFiltered completion callback on first use, so repeated calls
            ' share one delegate.
            If (Me.ByStreetFilteredOperationCompleted Is Nothing) Then
                ' Binds the private handler that turns the base class's completion arguments into
                ' the ByStreetFilteredCompleted event.
                Me.ByStreetFilteredOperationCompleted = AddressOf Me.OnByStreetFilteredOperationCompleted
            End If
            ' Starts the request and returns immediately. The result reaches callers only through
            ' the ByStreetFilteredCompleted event, so a caller must subscribe before calling or
            ' the outcome is lost.
            Me.InvokeAsync("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, Me.ByStreetFilteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByStreetFilteredAsync, called on the context that was current
        ''' when the call began.
        ''' </summary>
        Private Sub OnByStreetFilteredOperationCompleted(ByVal arg As Object)
            ' The backing field of the ByStreetFilteredCompleted event is Nothing while no handler
            ' is attached, and then nothing is raised.
            If (Not (Me.ByStreetFilteredCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class posts an InvokeCompletedEventArgs to this
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array together with Error, Cancelled and UserState in the
                ' operation-specific args type for subscribers.
                RaiseEvent ByStreetFilteredCompleted(Me, New ByStreetFilteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetFiltered_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetFiltered_Dataset(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocking ByStreetFiltered_Dataset call. It has the same six arguments as
            ' ByStreetFiltered, but the operation name chosen here selects a response whose first
            ' element is a DataSet.
            Dim results() As Object = Me.Invoke("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to DataSet. Nothing comes back when the response holds no
            ' value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreetFiltered_Dataset(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the DataSet variant without blocking. The IAsyncResult is meant only for
            ' EndByStreetFiltered_Dataset.
            Return Me.BeginInvoke("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreetFiltered_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits for completion and rethrows any error from the request on this
            ' thread.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element zero of the completed call's results.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreetFiltered_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Overload without a caller token: userState becomes Nothing in the completion event.
            Me.ByStreetFiltered_DatasetAsync(Street, Town, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreetFiltered_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the callback for this operation. The field persists for the life of
            ' the client object.
            If (Me.ByStreetFiltered_DatasetOperationCompleted Is Nothing) Then
                ' Points the callback at OnByStreetFiltered_DatasetOperationCompleted below.
                Me.ByStreetFiltered_DatasetOperationCompleted = AddressOf Me.OnByStreetFiltered_DatasetOperationCompleted
            End If
            ' Queues the request under the name ByStreetFiltered_Dataset. That name must stay in
            ' step with the attributed method above so the base class can build the envelope.
            Me.InvokeAsync("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, Me.ByStreetFiltered_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completed ByStreetFiltered_Dataset call from the base class.
        ''' </summary>
        Private Sub OnByStreetFiltered_DatasetOperationCompleted(ByVal arg As Object)
            ' No event is raised unless a handler has been attached to
            ' ByStreetFiltered_DatasetCompleted.
            If (Not (Me.ByStreetFiltered_DatasetCompletedEvent) Is Nothing) Then
                ' Unboxes the completion data that InvokeAsync passed as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must check Error and Cancelled first, because Results may be
                ' unusable when either is set.
                RaiseEvent ByStreetFiltered_DatasetCompleted(Me, New ByStreetFiltered_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet_Combined(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Eight elements: the two enum arguments, Language and ContentType, are boxed into the
            ' array after MachineId. The XmlSerializer writes enum values by name, so an integer
            ' cast to enLanguage that matches no member fails during serialization.
            Dim results() As Object = Me.Invoke("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Element zero is cast to CombinedResults, a different result type from the Interim
            ' and DataSet variants of the same street search.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreet_Combined(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByStreet_Combined. The callback and asyncState go after the eight
            ' service arguments and are not sent to the server.
            Return Me.BeginInvoke("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreet_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            ' Rethrows any failure of the call started by BeginByStreet_Combined and otherwise
            ' returns once it has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks element zero as CombinedResults.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreet_CombinedAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            ' Supplies Nothing for userState and forwards the eight service arguments unchanged.
            Me.ByStreet_CombinedAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreet_CombinedAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' One-time creation of the ByStreet_Combined callback, shared by every later call on
            ' this client.
            If (Me.ByStreet_CombinedOperationCompleted Is Nothing) Then
                ' Binds the completion handler that raises ByStreet_CombinedCompleted.
                Me.ByStreet_CombinedOperationCompleted = AddressOf Me.OnByStreet_CombinedOperationCompleted
            End If
            ' The array must list the values in the same order as the ByStreet_Combined method
            ' above, because the base class serializes them by position against that method's
            ' parameters.
            Me.InvokeAsync("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByStreet_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByStreet_CombinedAsync.
        ''' </summary>
        Private Sub OnByStreet_CombinedOperationCompleted(ByVal arg As Object)
            ' Skips all work when ByStreet_CombinedCompleted has no subscribers.
            If (Not (Me.ByStreet_CombinedCompletedEvent) Is Nothing) Then
                ' Gets the base class's completion arguments back from the Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to subscribers unchanged, with errors reported through Error
                ' and not thrown.
                RaiseEvent ByStreet_CombinedCompleted(Me, New ByStreet_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The order is Building, Town, JustBuildings. ByBuilding_Dataset below puts
            ' JustBuildings second, so each array has to mirror its own method's signature rather
            ' than a neighbour's.
            Dim results() As Object = Me.Invoke("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByBuilding(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByBuilding, using the same Building, Town, JustBuildings order as the
            ' blocking call.
            Return Me.BeginInvoke("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByBuilding(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Waits for the BeginByBuilding call and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the InterimResults held in element zero.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByBuildingAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the full ByBuildingAsync overload with a Nothing userState.
            Me.ByBuildingAsync(Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByBuildingAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the ByBuilding callback on first use only.
            If (Me.ByBuildingOperationCompleted Is Nothing) Then
                ' Links the callback to the handler that raises ByBuildingCompleted.
                Me.ByBuildingOperationCompleted = AddressOf Me.OnByBuildingOperationCompleted
            End If
            ' Queues ByBuilding with its six values in declared order, and returns before the
            ' request completes.
            Me.InvokeAsync("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId}, Me.ByBuildingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a ByBuildingAsync request finishes, fails or is cancelled.
        ''' </summary>
        Private Sub OnByBuildingOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of the ByBuildingCompleted event and does nothing when it is
            ' unsubscribed.
            If (Not (Me.ByBuildingCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object and is cast back to
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands Results, Error, Cancelled and UserState to the ByBuildingCompleted
                ' subscribers.
                RaiseEvent ByBuildingCompleted(Me, New ByBuildingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding_Dataset(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The order here is Building, JustBuildings, Town. Because Option Strict is Off, a
            ' caller who passes arguments in ByBuilding's order still compiles: a Town string such
            ' as "True" silently becomes a Boolean, while one such as "Leeds" throws
            ' InvalidCastException at run time.
            Dim results() As Object = Me.Invoke("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to DataSet, or is Nothing when the response carries no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginByBuilding_Dataset(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form keeps the DataSet method's JustBuildings-before-Town order, followed
            ' by the callback and asyncState.
            Return Me.BeginInvoke("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByBuilding_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the request from BeginByBuilding_Dataset finishes and rethrows any
            ' error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the DataSet from element zero.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByBuilding_DatasetAsync(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState and keeps the JustBuildings-before-Town order used by
            ' this operation.
            Me.ByBuilding_DatasetAsync(Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByBuilding_DatasetAsync(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the ByBuilding_Dataset callback and reuses it on every later call.
            If (Me.ByBuilding_DatasetOperationCompleted Is Nothing) Then
                ' Binds the handler that raises ByBuilding_DatasetCompleted.
                Me.ByBuilding_DatasetOperationCompleted = AddressOf Me.OnByBuilding_DatasetOperationCompleted
            End If
            ' Sends the values in this method's own order, with JustBuildings second, to match the
            ' attributed ByBuilding_Dataset method.
            Me.InvokeAsync("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId}, Me.ByBuilding_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByBuilding_DatasetAsync.
        ''' </summary>
        Private Sub OnByBuilding_DatasetOperationCompleted(ByVal arg As Object)
            ' The event is raised only when ByBuilding_DatasetCompleted has at least one handler.
            If (Not (Me.ByBuilding_DatasetCompletedEvent) Is Nothing) Then
                ' Recovers the InvokeCompletedEventArgs that InvokeAsync posted as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive any failure in Error instead of an exception.
                RaiseEvent ByBuilding_DatasetCompleted(Me, New ByBuilding_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding_Combined(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' This variant returns to the Building, Town, JustBuildings order and appends the
            ' Language and ContentType enums, eight values in all.
            Dim results() As Object = Me.Invoke("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Element zero is cast to CombinedResults.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByBuilding_Combined(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByBuilding_Combined. Only the first eight array values are sent to the
            ' service.
            Return Me.BeginInvoke("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByBuilding_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            ' Waits for completion and rethrows any error captured during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the CombinedResults held in element zero.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByBuilding_CombinedAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            ' Convenience overload that sends Nothing as userState.
            Me.ByBuilding_CombinedAsync(Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByBuilding_CombinedAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Creates the ByBuilding_Combined callback only if it has not been created yet.
            If (Me.ByBuilding_CombinedOperationCompleted Is Nothing) Then
                ' Binds the handler that raises ByBuilding_CombinedCompleted.
                Me.ByBuilding_CombinedOperationCompleted = AddressOf Me.OnByBuilding_CombinedOperationCompleted
            End If
            ' Starts the request. The outcome reaches the caller only through the
            ' ByBuilding_CombinedCompleted event.
            Me.InvokeAsync("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByBuilding_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByBuilding_CombinedAsync.
        ''' </summary>
        Private Sub OnByBuilding_CombinedOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to ByBuilding_CombinedCompleted.
            If (Not (Me.ByBuilding_CombinedCompletedEvent) Is Nothing) Then
                ' Casts the posted completion data back to its real type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and caller token to subscribers.
                RaiseEvent ByBuilding_CombinedCompleted(Me, New ByBuilding_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The key operations take a single StreetKey in place of street, town and building
            ' text, followed by the same three account values, so the array holds four elements.
            Dim results() As Object = Me.Invoke("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByStreetKey: four service values, then the callback and asyncState.
            Return Me.BeginInvoke("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreetKey(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Rethrows any error of the pending ByStreetKey call and otherwise waits for it to
            ' finish.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the InterimResults from element zero.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the five-argument overload with Nothing as userState.
            Me.ByStreetKeyAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the ByStreetKey callback once per client and reuses it afterwards.
            If (Me.ByStreetKeyOperationCompleted Is Nothing) Then
                ' Binds OnByStreetKeyOperationCompleted as the target of the callback.
                Me.ByStreetKeyOperationCompleted = AddressOf Me.OnByStreetKeyOperationCompleted
            End If
            ' Queues ByStreetKey with its four values and returns before any response arrives.
            Me.InvokeAsync("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.ByStreetKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a ByStreetKeyAsync request completes.
        ''' </summary>
        Private Sub OnByStreetKeyOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of ByStreetKeyCompleted and raises nothing when it is
            ' unsubscribed.
            If (Not (Me.ByStreetKeyCompletedEvent) Is Nothing) Then
                ' Restores the InvokeCompletedEventArgs from the Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the unchanged outcome to ByStreetKeyCompleted handlers, which should
                ' check Error first.
                RaiseEvent ByStreetKeyCompleted(Me, New ByStreetKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The operation name here has a capital S in DataSet, unlike the street and building
            ' variants. It must match this method's name exactly for the lookup in the base class
            ' to succeed.
            Dim results() As Object = Me.Invoke("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to DataSet, or is Nothing when the response holds no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByStreetKey_DataSet, using the same four values and the same
            ' capitalisation of the name.
            Return Me.BeginInvoke("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreetKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the BeginByStreetKey_DataSet request and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet from element zero.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Supplies Nothing as userState to the full overload.
            Me.ByStreetKey_DataSetAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the ByStreetKey_DataSet callback.
            If (Me.ByStreetKey_DataSetOperationCompleted Is Nothing) Then
                ' Binds the handler that raises ByStreetKey_DataSetCompleted.
                Me.ByStreetKey_DataSetOperationCompleted = AddressOf Me.OnByStreetKey_DataSetOperationCompleted
            End If
            ' The name given to InvokeAsync uses the same DataSet spelling as the attributed
            ' method above.
            Me.InvokeAsync("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.ByStreetKey_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByStreetKey_DataSetAsync.
        ''' </summary>
        Private Sub OnByStreetKey_DataSetOperationCompleted(ByVal arg As Object)
            ' Nothing happens unless a handler is attached to ByStreetKey_DataSetCompleted.
            If (Not (Me.ByStreetKey_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the posted Object back to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Gives subscribers the results, error, cancellation flag and caller token exactly
                ' as received.
                RaiseEvent ByStreetKey_DataSetCompleted(Me, New ByStreetKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey_Combined(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' The StreetKey, the three account values and then the Language and ContentType enums
            ' make six elements, in the order of this method's parameters.
            Dim results() As Object = Me.Invoke("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Element zero is cast to CombinedResults.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByStreetKey_Combined(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByStreetKey_Combined. The trailing callback and asyncState are not
            ' sent to the server.
            Return Me.BeginInvoke("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByStreetKey_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            ' Blocks until the matching Begin call finishes and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the CombinedResults from element zero.
            Return CType(results(0),CombinedResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByStreetKey_CombinedAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            ' Forwards the six service values with Nothing as userState.
            Me.ByStreetKey_CombinedAsync(StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ByStreetKey_CombinedAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Creates the ByStreetKey_Combined callback on first use only.
            If (Me.ByStreetKey_CombinedOperationCompleted Is Nothing) Then
                ' Links the callback to the handler that raises ByStreetKey_CombinedCompleted.
                Me.ByStreetKey_CombinedOperationCompleted = AddressOf Me.OnByStreetKey_CombinedOperationCompleted
            End If
            ' Queues the request with the enums last, matching the parameter order of the
            ' attributed method above.
            Me.InvokeAsync("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByStreetKey_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ByStreetKey_CombinedAsync.
        ''' </summary>
        Private Sub OnByStreetKey_CombinedOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when ByStreetKey_CombinedCompleted has no handlers.
            If (Not (Me.ByStreetKey_CombinedCompletedEvent) Is Nothing) Then
                ' Recovers the completion data from the Object parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the outcome to subscribers, with a failure reported in Error and not
                ' thrown.
                RaiseEvent ByStreetKey_CombinedCompleted(Me, New ByStreetKey_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocalityKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocalityKey(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' ByLocalityKey has the same four-element shape as ByStreetKey, with a LocalityKey as
            ' the lookup value.
            Dim results() As Object = Me.Invoke("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId})
            ' Element zero is cast to InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Function BeginByLocalityKey(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ByLocalityKey. Keep the returned IAsyncResult for EndByLocalityKey.
            Return Me.BeginInvoke("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndByLocalityKey(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Waits for the BeginByLocalityKey request and rethrows any error it met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the InterimResults from element zero.
            Return CType(results(0),InterimResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ByLocalityKeyAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState to the ByLocalityKeyAsync overload that accepts a caller
            ' token.
            Me.ByLocalityKeyAsync(LocalityKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
    End Class
    
End Namespace
