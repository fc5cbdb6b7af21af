' Sends each address-lookup request as a SOAP call over HTTP by passing an operation name and an
' ordered argument array to the inherited SoapHttpClientProtocol, which serializes the request and
' returns the reply as an object array whose first element is cast to the expected result type.
' Operations come in up to four forms: a blocking call, a Begin/End pair built on IAsyncResult,
' and event-based Async overloads. Each Async form shares one completion delegate per operation,
' created on first use and then reused. That delegate is handed to InvokeAsync, which later calls
' a private handler that casts its argument to InvokeCompletedEventArgs and raises the matching
' Completed event only when a handler is attached. Operations whose names end in _DataSet return a
' System.Data.DataSet rather than typed result objects.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The operation name string must match a method of this class that carries a
        ''' SoapDocumentMethod attribute, because the base class reads the SOAPAction, namespaces
        ''' and parameter layout from that method. The four values are serialized in array order
        ''' against its parameters, so reordering the array changes which value lands in which
        ''' request element. userState comes back in the completed event args, which lets one
        ''' handler tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub ByLocalityKeyAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is built only on the first async call and then kept, so
            ' later calls on the same proxy reuse it instead of allocating a new delegate each
            ' time.
            If (Me.ByLocalityKeyOperationCompleted Is Nothing) Then
                Me.ByLocalityKeyOperationCompleted = AddressOf Me.OnByLocalityKeyOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply, any exception or a cancellation arrives
            ' later through the delegate and is never thrown from here.
            Me.InvokeAsync("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, Me.ByLocalityKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the asynchronous call ends, whether it succeeded, failed
        ''' or was cancelled. The test reads the hidden backing field that VB creates for the event
        ''' (event name plus Event), so no event args are built when nobody listens, and in that
        ''' case the result is simply dropped.
        ''' </summary>
        Private Sub OnByLocalityKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocalityKeyCompletedEvent) Is Nothing) Then
                ' A direct cast: the base class supplies InvokeCompletedEventArgs here, and any
                ' other argument type would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the whole Results array together with Error, Cancelled and UserState, so
                ' a failed call still raises the event, with Error set instead of an exception
                ' being thrown.
                RaiseEvent ByLocalityKeyCompleted(Me, New ByLocalityKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with Wrapped style puts the parameters as child elements of one wrapper
        ''' element named after the operation, in the PostcodeAnywhere2 namespace. The first
        ''' attribute argument becomes the SOAPAction header. Begin/End and Async calls that pass
        ''' this same operation name reuse this metadata.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocalityKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocalityKey_DataSet(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocks until the reply arrives. SOAP faults surface as SoapException and transport
            ' failures as WebException, both thrown from this line. Element 0 of the results array
            ' holds the operation's return value.
            Dim results() As Object = Me.Invoke("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId})
            ' If the service returns nil, the element is Nothing and CType passes Nothing through.
            ' An element of another type throws InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Returns immediately. callback may be Nothing, and asyncState is exposed to the caller
        ''' through the returned IAsyncResult's AsyncState.
        ''' </summary>
        Public Function BeginByLocalityKey_DataSet(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginByLocalityKey_DataSet on this same proxy. It
        ''' blocks if the call has not finished yet, and any failure from the call is rethrown here.
        ''' </summary>
        Public Function EndByLocalityKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with userState set to Nothing, so handlers receive
        ''' Nothing as UserState.
        ''' </summary>
        Public Overloads Sub ByLocalityKey_DataSetAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocalityKey_DataSetAsync(LocalityKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same operation name as the blocking method, so both paths send the same SOAPAction and
        ''' wrapper element.
        ''' </summary>
        Public Overloads Sub ByLocalityKey_DataSetAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' A separate delegate field from the ByLocalityKey one, so each operation's completion
            ' reaches its own handler and raises its own event.
            If (Me.ByLocalityKey_DataSetOperationCompleted Is Nothing) Then
                Me.ByLocalityKey_DataSetOperationCompleted = AddressOf Me.OnByLocalityKey_DataSetOperationCompleted
            End If
            ' The argument order here must stay in step with the blocking and Begin variants,
            ' because all three feed the same attributed method signature.
            Me.InvokeAsync("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, Me.ByLocalityKey_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the ByLocalityKey handler, but it builds
        ''' ByLocalityKey_DataSetCompletedEventArgs, whose result, when present, is a DataSet.
        ''' </summary>
        Private Sub OnByLocalityKey_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocalityKey_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied from the base class args without
                ' change.
                RaiseEvent ByLocalityKey_DataSetCompleted(Me, New ByLocalityKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Targets the ByLocation SOAPAction, which returns an InterimResults object instead of a
        ''' DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocation", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocation(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Location is the first element, followed by the three credential strings in the order
            ' the attributed signature declares them.
            Dim results() As Object = Me.Invoke("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId})
            ' The cast target must match the declared return type. Changing one without the other
            ' would throw at run time, not at compile time.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Uses the same operation name and array layout as ByLocation, so a Begin/End round trip
        ''' sends an identical request.
        ''' </summary>
        Public Function BeginByLocation(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginByLocation. If an IAsyncResult from another
        ''' Begin method is passed, its results would not be cast to InterimResults correctly.
        ''' </summary>
        Public Function EndByLocation(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ByLocationAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocationAsync(Location, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of ByLocation. The reply is delivered through ByLocationCompleted
        ''' instead of a return value.
        ''' </summary>
        Public Overloads Sub ByLocationAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created once per proxy and shared by every ByLocationAsync call made
            ' on it.
            If (Me.ByLocationOperationCompleted Is Nothing) Then
                Me.ByLocationOperationCompleted = AddressOf Me.OnByLocationOperationCompleted
            End If
            ' This returns before any network I/O finishes. Failures are reported through the
            ' event's Error rather than thrown.
            Me.InvokeAsync("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId}, Me.ByLocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ByLocationCompleted only if a handler is subscribed. Otherwise the InterimResults
        ''' reply is discarded.
        ''' </summary>
        Private Sub OnByLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is passed along, so the event args can read element 0
                ' just as the blocking call does.
                RaiseEvent ByLocationCompleted(Me, New ByLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as ByLocation, but the reply is deserialized as a DataSet, so callers read
        ''' tables and rows rather than typed objects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocation_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocation_DataSet(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Sends the four strings in the same order as ByLocation, only under a different
            ' operation name and SOAPAction.
            Dim results() As Object = Me.Invoke("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId})
            ' A nil reply becomes Nothing, so callers should check before reading its tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' callback runs once the DataSet reply has arrived or the call has failed. asyncState is
        ''' returned unchanged through the IAsyncResult.
        ''' </summary>
        Public Function BeginByLocation_DataSet(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any SOAP or transport failure from the asynchronous call before the cast is
        ''' attempted.
        ''' </summary>
        Public Function EndByLocation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ByLocation_DataSetAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocation_DataSetAsync(Location, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the ByLocation_DataSet metadata with the blocking form through the operation name
        ''' string.
        ''' </summary>
        Public Overloads Sub ByLocation_DataSetAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Built only on the first use, then reused for every later ByLocation_DataSetAsync
            ' call on this proxy.
            If (Me.ByLocation_DataSetOperationCompleted Is Nothing) Then
                Me.ByLocation_DataSetOperationCompleted = AddressOf Me.OnByLocation_DataSetOperationCompleted
            End If
            ' The array layout here matches the blocking and Begin forms element for element.
            Me.InvokeAsync("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId}, Me.ByLocation_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips building event args when ByLocation_DataSetCompleted has no subscribers.
        ''' </summary>
        Private Sub OnByLocation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocation_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled or failed call still raises the event, with Cancelled or Error set.
                RaiseEvent ByLocation_DataSetCompleted(Me, New ByLocation_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Location takes an identifier instead of free text and returns LocationResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Location", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Location([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As LocationResults
            ' Id goes into element 0 and the credentials into elements 1 to 3, matching the
            ' declared parameter order.
            Dim results() As Object = Me.Invoke("Location", New Object() {[Id], AccountCode, LicenseKey, MachineId})
            ' CType to LocationResults. A reply of any other type throws InvalidCastException.
            Return CType(results(0),LocationResults)
        End Function
        
        ''' <summary>
        ''' Same name and argument array as Location, so the request sent by the Begin form is
        ''' identical to the blocking one.
        ''' </summary>
        Public Function BeginLocation([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Location", New Object() {[Id], AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginLocation completes, then casts element 0 to
        ''' LocationResults.
        ''' </summary>
        Public Function EndLocation(ByVal asyncResult As System.IAsyncResult) As LocationResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LocationResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub LocationAsync([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.LocationAsync([Id], AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of Location. The reply comes through LocationCompleted.
        ''' </summary>
        Public Overloads Sub LocationAsync([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created once and shared by all LocationAsync calls on this proxy.
            If (Me.LocationOperationCompleted Is Nothing) Then
                Me.LocationOperationCompleted = AddressOf Me.OnLocationOperationCompleted
            End If
            ' Returns at once. The outcome is reported only through the Location completion path.
            Me.InvokeAsync("Location", New Object() {[Id], AccountCode, LicenseKey, MachineId}, Me.LocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LocationCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.LocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and user state go unchanged into
                ' LocationCompletedEventArgs.
                RaiseEvent LocationCompleted(Me, New LocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet-returning counterpart of Location, with its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Location_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Location_DataSet([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same array layout as Location: Id first, then the credentials.
            Dim results() As Object = Me.Invoke("Location_DataSet", New Object() {[Id], AccountCode, LicenseKey, MachineId})
            ' A nil reply yields Nothing here rather than an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the Location_DataSet request without blocking. callback may be Nothing.
        ''' </summary>
        Public Function BeginLocation_DataSet([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Location_DataSet", New Object() {[Id], AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with an IAsyncResult from BeginLocation_DataSet. It rethrows failures and
        ''' returns the DataSet reply.
        ''' </summary>
        Public Function EndLocation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub Location_DataSetAsync([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Location_DataSetAsync([Id], AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply is raised through Location_DataSetCompleted instead of being returned.
        ''' </summary>
        Public Overloads Sub Location_DataSetAsync([Id] As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Built on first use and reused by later calls on this proxy.
            If (Me.Location_DataSetOperationCompleted Is Nothing) Then
                Me.Location_DataSetOperationCompleted = AddressOf Me.OnLocation_DataSetOperationCompleted
            End If
            ' Uses the same operation name as the blocking call, so both share one SOAPAction and
            ' one wrapper element.
            Me.InvokeAsync("Location_DataSet", New Object() {[Id], AccountCode, LicenseKey, MachineId}, Me.Location_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when no handler is subscribed, and the DataSet is then dropped.
        ''' </summary>
        Private Sub OnLocation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Location_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed whole, and element 0 holds the DataSet when the call
                ' succeeded.
                RaiseEvent Location_DataSetCompleted(Me, New Location_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends free-text search input and returns InterimResults, the same result type as
        ''' ByLocation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' FreeText is element 0 and the credentials follow it, in the declared parameter
            ' order.
            Dim results() As Object = Me.Invoke("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId})
            ' A nil reply passes through CType as Nothing.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of ByFreeText. asyncState is returned through the IAsyncResult.
        ''' </summary>
        Public Function BeginByFreeText(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure from the call, then casts element 0 to InterimResults.
        ''' </summary>
        Public Function EndByFreeText(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ByFreeTextAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByFreeTextAsync(FreeText, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ByFreeText. The reply arrives through ByFreeTextCompleted.
        ''' </summary>
        Public Overloads Sub ByFreeTextAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created once and reused by every ByFreeTextAsync call on this proxy.
            If (Me.ByFreeTextOperationCompleted Is Nothing) Then
                Me.ByFreeTextOperationCompleted = AddressOf Me.OnByFreeTextOperationCompleted
            End If
            ' Errors are reported through the event, never thrown from this call.
            Me.InvokeAsync("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, Me.ByFreeTextOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds event args only when ByFreeTextCompleted has subscribers.
        ''' </summary>
        Private Sub OnByFreeTextOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeTextCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises the event, with Error set and Cancelled reflecting
                ' any cancellation.
                RaiseEvent ByFreeTextCompleted(Me, New ByFreeTextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet-returning counterpart of ByFreeText, with its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText_DataSet(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same four-element layout as ByFreeText, with FreeText first.
            Dim results() As Object = Me.Invoke("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId})
            ' Element 0 cast to DataSet. A nil reply gives Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The Begin form shares the name and array layout of the blocking call.
        ''' </summary>
        Public Function BeginByFreeText_DataSet(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call is still running, rethrows failures, then casts the reply.
        ''' </summary>
        Public Function EndByFreeText_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ByFreeText_DataSetAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByFreeText_DataSetAsync(FreeText, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reply delivered through ByFreeText_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByFreeText_DataSetAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily created and shared across calls on this proxy.
            If (Me.ByFreeText_DataSetOperationCompleted Is Nothing) Then
                Me.ByFreeText_DataSetOperationCompleted = AddressOf Me.OnByFreeText_DataSetOperationCompleted
            End If
            ' The array must stay in the same order as the blocking form's parameters.
            Me.InvokeAsync("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, Me.ByFreeText_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips the work when nobody listens to ByFreeText_DataSetCompleted.
        ''' </summary>
        Private Sub OnByFreeText_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeText_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through unchanged.
                RaiseEvent ByFreeText_DataSetCompleted(Me, New ByFreeText_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other free-text calls, this takes Language and ContentType as enum values
        ''' placed after the credentials, and it returns CombinedResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText_Combined(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Six elements: index 0 FreeText, 1 to 3 the credentials, 4 Language, 5 ContentType.
            ' XmlSerializer writes the enums as member names, or as XmlEnum names where those are
            ' declared.
            Dim results() As Object = Me.Invoke("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' A cast to CombinedResults. A mismatched reply type throws InvalidCastException.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Takes the same six values before callback and asyncState, so the array matches the
        ''' blocking form.
        ''' </summary>
        Public Function BeginByFreeText_Combined(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginByFreeText_Combined. It rethrows failures and returns CombinedResults.
        ''' </summary>
        Public Function EndByFreeText_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ByFreeText_CombinedAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByFreeText_CombinedAsync(FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form carries the two enum arguments in the same array positions as the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub ByFreeText_CombinedAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Created once per proxy and reused for later calls.
            If (Me.ByFreeText_CombinedOperationCompleted Is Nothing) Then
                Me.ByFreeText_CombinedOperationCompleted = AddressOf Me.OnByFreeText_CombinedOperationCompleted
            End If
            ' Returns immediately. The CombinedResults reply comes back through
            ' ByFreeText_CombinedCompleted.
            Me.InvokeAsync("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByFreeText_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the event only when a handler is subscribed.
        ''' </summary>
        Private Sub OnByFreeText_CombinedOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeText_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed whole, and the CombinedResults value sits at element
                ' 0.
                RaiseEvent ByFreeText_CombinedCompleted(Me, New ByFreeText_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Language and ContentType are plain strings here, not enums, and they come before the
        ''' credentials. The service therefore receives whatever text the caller supplies, without
        ''' enum checks on the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress_Simple", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress_Simple(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Six elements: index 0 Id, 1 Language, 2 ContentType, then 3 to 5 the credentials.
            ' This order differs from ByFreeText_Combined, so copying arrays between the two would
            ' swap fields.
            Dim results() As Object = Me.Invoke("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Cast to AddressResults, the same result type used by FetchAddress and FastAddress.
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Same six-element array as the blocking form, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginFetchAddress_Simple(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until done, rethrows failures, then casts element 0.
        ''' </summary>
        Public Function EndFetchAddress_Simple(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FetchAddress_SimpleAsync(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.FetchAddress_SimpleAsync(Id, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based FetchAddress_Simple. The string Language and ContentType keep their
        ''' positions 1 and 2.
        ''' </summary>
        Public Overloads Sub FetchAddress_SimpleAsync(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Built on first use and then reused by this proxy's calls.
            If (Me.FetchAddress_SimpleOperationCompleted Is Nothing) Then
                Me.FetchAddress_SimpleOperationCompleted = AddressOf Me.OnFetchAddress_SimpleOperationCompleted
            End If
            ' Returns at once. The outcome arrives through FetchAddress_SimpleCompleted.
            Me.InvokeAsync("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddress_SimpleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Nothing is built or raised when the event has no subscribers.
        ''' </summary>
        Private Sub OnFetchAddress_SimpleOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchAddress_SimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event, with Error or Cancelled set.
                RaiseEvent FetchAddress_SimpleCompleted(Me, New FetchAddress_SimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same array layout as FetchAddress_Simple, but Language and ContentType are enums, so
        ''' only defined member names reach the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Index 0 Id, 1 Language, 2 ContentType, 3 to 5 the credentials.
            Dim results() As Object = Me.Invoke("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' A nil reply becomes Nothing, and any other type throws InvalidCastException.
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' The Begin form reuses the FetchAddress operation name and array layout.
        ''' </summary>
        Public Function BeginFetchAddress(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginFetchAddress on this proxy.
        ''' </summary>
        Public Function EndFetchAddress(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FetchAddressAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.FetchAddressAsync(Id, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based FetchAddress. The reply comes through FetchAddressCompleted.
        ''' </summary>
        Public Overloads Sub FetchAddressAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily created and shared across this proxy's FetchAddress async calls.
            If (Me.FetchAddressOperationCompleted Is Nothing) Then
                Me.FetchAddressOperationCompleted = AddressOf Me.OnFetchAddressOperationCompleted
            End If
            ' Errors are reported in the event args, not thrown from this call.
            Me.InvokeAsync("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FetchAddressCompleted only if someone is subscribed.
        ''' </summary>
        Private Sub OnFetchAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied through unchanged.
                RaiseEvent FetchAddressCompleted(Me, New FetchAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by postcode and building instead of an Id, and returns AddressResults like
        ''' FetchAddress.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FastAddress", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastAddress(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Seven elements: index 0 Postcode, 1 Building, 2 Language, 3 ContentType, then 4 to 6
            ' the credentials, matching the declared parameter order.
            Dim results() As Object = Me.Invoke("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Element 0 cast to AddressResults. A nil reply gives Nothing.
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Same seven values as the blocking form, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginFastAddress(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call is unfinished, rethrows failures, then casts the reply.
        ''' </summary>
        Public Function EndFastAddress(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FastAddressAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.FastAddressAsync(Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based FastAddress, with the same seven-element array layout.
        ''' </summary>
        Public Overloads Sub FastAddressAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Created once per proxy and reused afterwards.
            If (Me.FastAddressOperationCompleted Is Nothing) Then
                Me.FastAddressOperationCompleted = AddressOf Me.OnFastAddressOperationCompleted
            End If
            ' Returns immediately. The reply arrives through FastAddressCompleted.
            Me.InvokeAsync("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FastAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips building event args when FastAddressCompleted has no handlers.
        ''' </summary>
        Private Sub OnFastAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.FastAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is passed whole, with the AddressResults value at element 0.
                RaiseEvent FastAddressCompleted(Me, New FastAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet-returning counterpart of FetchAddress, taking the same enum-typed Language and
        ''' ContentType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress_DataSet(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same six-element layout as FetchAddress: Id first, then Language, ContentType and
            ' the credentials.
            Dim results() As Object = Me.Invoke("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Element 0 cast to DataSet. A nil reply gives Nothing, and a mismatched type throws
            ' InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
