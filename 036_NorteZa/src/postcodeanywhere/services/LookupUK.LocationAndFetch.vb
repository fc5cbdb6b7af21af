' Client-side proxy methods that call a remote address service's locality, location, free-text and
' address-fetch operations over SOAP. Each method hands an operation name and a positional
' argument array to the inherited SoapHttpClientProtocol machinery. Most operations come in three
' calling styles: a blocking call that casts the first element of the reply array to the expected
' type, a Begin/End pair built on IAsyncResult, and an event-based XxxAsync call. In the event
' path, XxxAsync calls InvokeAsync, whose completion goes to a private OnXxxOperationCompleted
' handler cached in a field on first use, and that handler raises XxxCompleted with an
' operation-specific args object. Each operation-name string must match a method of this class
' that carries a SOAP attribute, and each argument array must follow that method's parameter
' order.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the locality-key lookup without blocking: it returns at once and the outcome
        ''' arrives later through ByLocalityKeyCompleted. The userState object is handed back as the
        ''' event's UserState and is the token CancelAsync uses to cancel this particular call, so
        ''' callers running several calls at once should pass a distinct object for each.
        ''' </summary>
        Public Overloads Sub ByLocalityKeyAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and then kept in the field,
            ' so later calls reuse the same delegate instead of allocating a new one each time.
            If (Me.ByLocalityKeyOperationCompleted Is Nothing) Then
                Me.ByLocalityKeyOperationCompleted = AddressOf Me.OnByLocalityKeyOperationCompleted
            End If
            ' The string names the target method whose SOAP attribute supplies the action and
            ' namespaces. The four values are matched positionally, so reordering this array would
            ' send values under the wrong element names.
            Me.InvokeAsync("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, Me.ByLocalityKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this handler once the reply, a fault or a cancellation is in, passing
        ''' an InvokeCompletedEventArgs boxed as Object, which is why the cast below holds.
        ''' </summary>
        Private Sub OnByLocalityKeyOperationCompleted(ByVal arg As Object)
            ' ByLocalityKeyCompletedEvent is the hidden delegate field Visual Basic generates for
            ' the event. When no handler is attached it is Nothing, and the outcome, including any
            ' error, is dropped silently.
            If (Not (Me.ByLocalityKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the
                ' operation-specific args, so subscribers see the raw outcome through a type tied
                ' to this operation.
                RaiseEvent ByLocalityKeyCompleted(Me, New ByLocalityKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking variant that returns the reply as a DataSet. The attribute selects
        ''' document-literal wrapped style, so the four parameters travel as child elements of one
        ''' wrapper element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocalityKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocalityKey_DataSet(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Invoke blocks the calling thread until the reply is parsed. A SOAP fault or
            ' transport failure surfaces as an exception thrown from this line, not as an empty
            ' result.
            Dim results() As Object = Me.Invoke("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId})
            ' Element zero holds the return value. If it is Nothing the cast yields Nothing, while
            ' a value of another type raises InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern: it sends the same request and returns
        ''' immediately. The callback runs when the call finishes, and asyncState becomes the
        ''' result's AsyncState.
        ''' </summary>
        Public Function BeginByLocalityKey_DataSet(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginByLocalityKey_DataSet returned. EndInvoke waits
        ''' if the call is still running and rethrows any failure from the request, so skipping it
        ''' hides errors.
        ''' </summary>
        Public Function EndByLocalityKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event's UserState is Nothing and this
        ''' call can't be singled out for CancelAsync by a token.
        ''' </summary>
        Public Overloads Sub ByLocalityKey_DataSetAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocalityKey_DataSetAsync(LocalityKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet lookup, with the same cached-delegate and userState rules as
        ''' ByLocalityKeyAsync.
        ''' </summary>
        Public Overloads Sub ByLocalityKey_DataSetAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByLocalityKey_DataSetOperationCompleted Is Nothing) Then
                Me.ByLocalityKey_DataSetOperationCompleted = AddressOf Me.OnByLocalityKey_DataSetOperationCompleted
            End If
            ' Same operation name and argument order as the blocking ByLocalityKey_DataSet, so all
            ' three styles hit one remote operation.
            Me.InvokeAsync("ByLocalityKey_DataSet", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, Me.ByLocalityKey_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A faulted or cancelled call still reaches this handler with Error or Cancelled set, so
        ''' subscribers must inspect those before using the result.
        ''' </summary>
        Private Sub OnByLocalityKey_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocalityKey_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByLocalityKey_DataSetCompleted(Me, New ByLocalityKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Searches by a location string and returns InterimResults rather than a DataSet. The XML
        ''' serializer uses the attribute's namespaces to map the reply's wrapper element back onto
        ''' that type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocation", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocation(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Worked layout: Location at index 0, then AccountCode, LicenseKey and MachineId at
            ' indexes 1 to 3, matching the parameter order declared above.
            Dim results() As Object = Me.Invoke("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId})
            ' A cast failure here means element zero did not deserialize to InterimResults.
            ' Nothing passes through unchanged.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the ByLocation request. Pair each call with exactly one
        ''' EndByLocation on the returned IAsyncResult so that failures are observed.
        ''' </summary>
        Public Function BeginByLocation(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks the same reply shape as the blocking ByLocation, so both paths yield the same
        ''' InterimResults type for the same input.
        ''' </summary>
        Public Function EndByLocation(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with a Nothing userState; that overload does the
        ''' work.
        ''' </summary>
        Public Overloads Sub ByLocationAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocationAsync(Location, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync creates an asynchronous operation bound to the synchronization context
        ''' current at call time. The ByLocationCompleted event is therefore raised on that context,
        ''' for example the UI thread of a forms caller.
        ''' </summary>
        Public Overloads Sub ByLocationAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The cached delegate stays set for the lifetime of this proxy instance once assigned.
            If (Me.ByLocationOperationCompleted Is Nothing) Then
                Me.ByLocationOperationCompleted = AddressOf Me.OnByLocationOperationCompleted
            End If
            ' These are the same four values, in the same order, as the blocking and Begin
            ' variants send.
            Me.InvokeAsync("ByLocation", New Object() {Location, AccountCode, LicenseKey, MachineId}, Me.ByLocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the ByLocation exchange ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnByLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object is built only when a subscriber exists, since the check above
                ' skips this line otherwise.
                RaiseEvent ByLocationCompleted(Me, New ByLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of ByLocation: the inputs and SOAP style are the same, but the reply is
        ''' read into a System.Data.DataSet whose tables follow the schema the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocation_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocation_DataSet(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The string must be ByLocation_DataSet, not ByLocation. Using the wrong name would
            ' run the other operation and make the cast below fail.
            Dim results() As Object = Me.Invoke("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId})
            ' The caller owns the returned DataSet. Nothing is returned when element zero is
            ' empty.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ByLocation_DataSet asynchronously. The callback runs on a worker thread rather
        ''' than the caller's synchronization context.
        ''' </summary>
        Public Function BeginByLocation_DataSet(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call exactly once per Begin call. A failure in the request is rethrown here, not in the
        ''' callback.
        ''' </summary>
        Public Function EndByLocation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState that delegates to the full version below.
        ''' </summary>
        Public Overloads Sub ByLocation_DataSetAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocation_DataSetAsync(Location, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply later arrives through ByLocation_DataSetCompleted, not as a return value.
        ''' </summary>
        Public Overloads Sub ByLocation_DataSetAsync(ByVal Location As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByLocation_DataSetOperationCompleted Is Nothing) Then
                Me.ByLocation_DataSetOperationCompleted = AddressOf Me.OnByLocation_DataSetOperationCompleted
            End If
            Me.InvokeAsync("ByLocation_DataSet", New Object() {Location, AccountCode, LicenseKey, MachineId}, Me.ByLocation_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome only when ByLocation_DataSetCompleted has a handler.
        ''' </summary>
        Private Sub OnByLocation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByLocation_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByLocation_DataSetCompleted(Me, New ByLocation_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by an identifier instead of search text and returns LocationResults. Id sits at
        ''' index 0 of the argument array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Location", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Location(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As LocationResults
            ' The credentials keep indexes 1 to 3 here, as in the other single-input lookups.
            Dim results() As Object = Me.Invoke("Location", New Object() {Id, AccountCode, LicenseKey, MachineId})
            ' Element zero must deserialize to LocationResults, or the cast throws.
            Return CType(results(0),LocationResults)
        End Function
        
        ''' <summary>
        ''' Begin half for Location. asyncState comes back unchanged through the IAsyncResult.
        ''' </summary>
        Public Function BeginLocation(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Location", New Object() {Id, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the request and returns the same type as the blocking Location.
        ''' </summary>
        Public Function EndLocation(ByVal asyncResult As System.IAsyncResult) As LocationResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),LocationResults)
        End Function
        
        ''' <summary>
        ''' Delegates with a Nothing userState.
        ''' </summary>
        Public Overloads Sub LocationAsync(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.LocationAsync(Id, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based Location call. Its completion goes through the cached
        ''' LocationOperationCompleted delegate.
        ''' </summary>
        Public Overloads Sub LocationAsync(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.LocationOperationCompleted Is Nothing) Then
                Me.LocationOperationCompleted = AddressOf Me.OnLocationOperationCompleted
            End If
            Me.InvokeAsync("Location", New Object() {Id, AccountCode, LicenseKey, MachineId}, Me.LocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class once the Location call
        ''' ends.
        ''' </summary>
        Private Sub OnLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.LocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the generic outcome in LocationCompletedEventArgs for typed access by
                ' subscribers.
                RaiseEvent LocationCompleted(Me, New LocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of Location, with the same Id-first argument order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Location_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Location_DataSet(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocks until the reply arrives. Faults become exceptions thrown from this call.
            Dim results() As Object = Me.Invoke("Location_DataSet", New Object() {Id, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of Location_DataSet.
        ''' </summary>
        Public Function BeginLocation_DataSet(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Location_DataSet", New Object() {Id, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the Begin call and casts element zero to DataSet.
        ''' </summary>
        Public Function EndLocation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub Location_DataSetAsync(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Location_DataSetAsync(Id, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is built once, and each call reuses it from the field.
        ''' </summary>
        Public Overloads Sub Location_DataSetAsync(ByVal Id As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.Location_DataSetOperationCompleted Is Nothing) Then
                Me.Location_DataSetOperationCompleted = AddressOf Me.OnLocation_DataSetOperationCompleted
            End If
            Me.InvokeAsync("Location_DataSet", New Object() {Id, AccountCode, LicenseKey, MachineId}, Me.Location_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips raising the event when Location_DataSetCompleted has no subscribers.
        ''' </summary>
        Private Sub OnLocation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Location_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Location_DataSetCompleted(Me, New Location_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Free-text search that returns InterimResults, the same result type ByLocation returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' FreeText at index 0, then the three credentials.
            Dim results() As Object = Me.Invoke("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin half for ByFreeText. EndByFreeText must later receive the returned IAsyncResult.
        ''' </summary>
        Public Function BeginByFreeText(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if necessary, then casts the reply to InterimResults.
        ''' </summary>
        Public Function EndByFreeText(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' The shorter overload passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub ByFreeTextAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByFreeTextAsync(FreeText, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based free-text search. The result arrives through ByFreeTextCompleted.
        ''' </summary>
        Public Overloads Sub ByFreeTextAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByFreeTextOperationCompleted Is Nothing) Then
                Me.ByFreeTextOperationCompleted = AddressOf Me.OnByFreeTextOperationCompleted
            End If
            Me.InvokeAsync("ByFreeText", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, Me.ByFreeTextOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the ByFreeText exchange ends, including after a fault or a cancellation.
        ''' </summary>
        Private Sub OnByFreeTextOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeTextCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByFreeTextCompleted(Me, New ByFreeTextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of the free-text search.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText_DataSet(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The argument layout matches ByFreeText, so only the operation name and the result
            ' type differ.
            Dim results() As Object = Me.Invoke("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ByFreeText_DataSet and returns at once.
        ''' </summary>
        Public Function BeginByFreeText_DataSet(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows request failures. Element zero is the DataSet, or Nothing.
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
        ''' Uses the cached ByFreeText_DataSetOperationCompleted delegate, which is created on the
        ''' first call.
        ''' </summary>
        Public Overloads Sub ByFreeText_DataSetAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByFreeText_DataSetOperationCompleted Is Nothing) Then
                Me.ByFreeText_DataSetOperationCompleted = AddressOf Me.OnByFreeText_DataSetOperationCompleted
            End If
            Me.InvokeAsync("ByFreeText_DataSet", New Object() {FreeText, AccountCode, LicenseKey, MachineId}, Me.ByFreeText_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ByFreeText_DataSetCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnByFreeText_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeText_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByFreeText_DataSetCompleted(Me, New ByFreeText_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Free-text search that also takes Language and ContentType enums and returns
        ''' CombinedResults. The enums are serialized by name through the XML serializer, not as
        ''' numbers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByFreeText_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByFreeText_Combined(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Six-element layout: FreeText at 0, credentials at 1 to 3, then Language at 4 and
            ' ContentType at 5. Inserting a parameter means updating all three calling styles in
            ' step.
            Dim results() As Object = Me.Invoke("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType})
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Begin half with the same six-element array. callback and asyncState are not sent to the
        ''' service.
        ''' </summary>
        Public Function BeginByFreeText_Combined(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts element zero to CombinedResults. Any fault is rethrown here.
        ''' </summary>
        Public Function EndByFreeText_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Six-argument overload that fills userState with Nothing.
        ''' </summary>
        Public Overloads Sub ByFreeText_CombinedAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByFreeText_CombinedAsync(FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ByFreeText_Combined. It reuses the cached delegate and posts completion to
        ''' the caller's context.
        ''' </summary>
        Public Overloads Sub ByFreeText_CombinedAsync(ByVal FreeText As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            If (Me.ByFreeText_CombinedOperationCompleted Is Nothing) Then
                Me.ByFreeText_CombinedOperationCompleted = AddressOf Me.OnByFreeText_CombinedOperationCompleted
            End If
            Me.InvokeAsync("ByFreeText_Combined", New Object() {FreeText, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByFreeText_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the CombinedResults outcome to ByFreeText_CombinedCompleted subscribers.
        ''' </summary>
        Private Sub OnByFreeText_CombinedOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByFreeText_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByFreeText_CombinedCompleted(Me, New ByFreeText_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Address fetch whose Language and ContentType are plain strings, unlike the enum
        ''' parameters of FetchAddress. The strings go to the service as given, with no checking on
        ''' this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress_Simple", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress_Simple(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Layout: Id at 0, Language at 1, ContentType at 2, and credentials moved to indexes 3
            ' to 5 because the two options follow Id.
            Dim results() As Object = Me.Invoke("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Begin half for FetchAddress_Simple, using the same six-element array.
        ''' </summary>
        Public Function BeginFetchAddress_Simple(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same AddressResults type as FetchAddress and FastAddress.
        ''' </summary>
        Public Function EndFetchAddress_Simple(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Delegates with a Nothing userState.
        ''' </summary>
        Public Overloads Sub FetchAddress_SimpleAsync(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.FetchAddress_SimpleAsync(Id, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based fetch. Completion is raised through FetchAddress_SimpleCompleted.
        ''' </summary>
        Public Overloads Sub FetchAddress_SimpleAsync(ByVal Id As String, ByVal Language As String, ByVal ContentType As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.FetchAddress_SimpleOperationCompleted Is Nothing) Then
                Me.FetchAddress_SimpleOperationCompleted = AddressOf Me.OnFetchAddress_SimpleOperationCompleted
            End If
            Me.InvokeAsync("FetchAddress_Simple", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddress_SimpleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the FetchAddress_Simple exchange ends, and wraps the outcome only if someone
        ''' listens.
        ''' </summary>
        Private Sub OnFetchAddress_SimpleOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchAddress_SimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchAddress_SimpleCompleted(Me, New FetchAddress_SimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed address fetch. Language and ContentType are enums, so callers can pass only the
        ''' members those enums define.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Same positions as FetchAddress_Simple: Id, Language, ContentType, then credentials
            ' at indexes 3 to 5.
            Dim results() As Object = Me.Invoke("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Begin half of FetchAddress. Pair it with EndFetchAddress.
        ''' </summary>
        Public Function BeginFetchAddress(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the call is still running, rethrows any fault and casts the reply to
        ''' AddressResults.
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
        ''' Event-based FetchAddress, with a lazily built delegate and userState as the cancel
        ''' token.
        ''' </summary>
        Public Overloads Sub FetchAddressAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.FetchAddressOperationCompleted Is Nothing) Then
                Me.FetchAddressOperationCompleted = AddressOf Me.OnFetchAddressOperationCompleted
            End If
            Me.InvokeAsync("FetchAddress", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the InvokeCompletedEventArgs in FetchAddressCompletedEventArgs when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnFetchAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchAddressCompleted(Me, New FetchAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Address lookup from a postcode and building, with no Id from a prior search. Its seven
        ''' arguments make it the longest call in this file.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FastAddress", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastAddress(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Worked layout: Postcode 0, Building 1, Language 2, ContentType 3, AccountCode 4,
            ' LicenseKey 5, MachineId 6.
            Dim results() As Object = Me.Invoke("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Begin half using the same seven-element array.
        ''' </summary>
        Public Function BeginFastAddress(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns AddressResults, the same type as the fetch methods.
        ''' </summary>
        Public Function EndFastAddress(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Seven-argument overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub FastAddressAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.FastAddressAsync(Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based FastAddress. Its outcome is delivered through FastAddressCompleted.
        ''' </summary>
        Public Overloads Sub FastAddressAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.FastAddressOperationCompleted Is Nothing) Then
                Me.FastAddressOperationCompleted = AddressOf Me.OnFastAddressOperationCompleted
            End If
            Me.InvokeAsync("FastAddress", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FastAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the FastAddress call ends. Without a subscriber, the result is dropped.
        ''' </summary>
        Private Sub OnFastAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.FastAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FastAddressCompleted(Me, New FastAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking-only DataSet form of FetchAddress, taking the same six arguments in the same
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FetchAddress_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAddress_DataSet(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Faults surface as exceptions from Invoke. On success, element zero carries the
            ' DataSet.
            Dim results() As Object = Me.Invoke("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
    End Class
    
End Namespace
