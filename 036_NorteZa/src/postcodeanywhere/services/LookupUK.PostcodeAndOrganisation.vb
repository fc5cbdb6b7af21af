' Builds the client side of a SOAP lookup service, turning each remote operation into ordinary
' method calls over the base SoapHttpClientProtocol. Each operation comes in up to four shapes
' that all reach the same endpoint: a blocking call through Invoke, a Begin/End pair for the
' IAsyncResult pattern, and ...Async overloads that use InvokeAsync with a completion callback.
' Each completion callback turns the base InvokeCompletedEventArgs into an operation-specific
' event-args object and raises that operation's ...Completed event, but only when a handler is
' attached. The account code, licence key and machine id are passed as arguments on every call
' rather than read from fields of the proxy. The string passed to Invoke, BeginInvoke and
' InvokeAsync must name the proxy method that carries the SOAP attribute, and the argument array
' must follow that method's parameter order.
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
        
        ''' <summary>
        ''' Runs when an asynchronous ByPostcode_DataSet call finishes, whether it succeeded, failed
        ''' or was cancelled; InvokeAsync posts it through the caller's synchronization context
        ''' where one exists, so handlers may run on the thread that started the call.
        ''' </summary>
        Private Sub OnByPostcode_DataSetOperationCompleted(ByVal arg As Object)
            ' ByPostcode_DataSetCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event; it is Nothing while no handler is attached, and in that case the
            ' result and any error are dropped without notice.
            If (Not (Me.ByPostcode_DataSetCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, so the
                ' cast from Object does not fail here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args keep the raw results array, the error, the cancel flag and the
                ' caller's userState, so a handler can tell several outstanding calls apart.
                RaiseEvent ByPostcode_DataSetCompleted(Me, New ByPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and namespaces must match the service contract exactly. Literal use with
        ''' Wrapped style sends the parameters as child elements of one element named after the
        ''' operation, in the order of the method's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode_Combined(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Invoke blocks until the response arrives. It finds this method's attribute through
            ' the string name, so renaming the method without changing the string breaks the call.
            ' A SOAP fault is thrown as an exception instead of being returned.
            Dim results() As Object = Me.Invoke("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Element 0 holds the return value. If the service returns a null result, CType gives
            ' Nothing; if it returns an object of another type, CType throws InvalidCastException.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; callback may be Nothing, and asyncState is
        ''' passed back on the returned IAsyncResult for the caller's own bookkeeping.
        ''' </summary>
        Public Function BeginByPostcode_Combined(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must stay the same as in ByPostcode_Combined, because both sides
            ' are serialized against the same attribute metadata.
            Return Me.BeginInvoke("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginByPostcode_Combined. One from another operation
        ''' would yield that operation's result, and the cast would fail. EndInvoke blocks until the
        ''' call finishes and rethrows any failure.
        ''' </summary>
        Public Function EndByPostcode_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            ' EndInvoke returns the same array shape Invoke does, with the return value in slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Convenience overload: passes Nothing as userState, so a handler can't tell this call
        ''' apart from other calls started the same way.
        ''' </summary>
        Public Overloads Sub ByPostcode_CombinedAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByPostcode_CombinedAsync(Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: returns at once. The outcome arrives only through the
        ''' ByPostcode_CombinedCompleted event, and errors are never thrown from this method.
        ''' </summary>
        Public Overloads Sub ByPostcode_CombinedAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and cached, so later calls
            ' reuse one callback instead of allocating a new one each time.
            If (Me.ByPostcode_CombinedOperationCompleted Is Nothing) Then
                Me.ByPostcode_CombinedOperationCompleted = AddressOf Me.OnByPostcode_CombinedOperationCompleted
            End If
            ' userState is stored with the pending operation; the same object later appears as
            ' UserState in the event args and can be used to cancel this particular call.
            Me.InvokeAsync("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByPostcode_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped SendOrPostCallback back to the strongly named event for the Combined
        ''' postcode lookup.
        ''' </summary>
        Private Sub OnByPostcode_CombinedOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a finished call, including one that failed, leaves no trace.
            If (Not (Me.ByPostcode_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Error carries any fault or transport failure. Handlers should check
                ' it and Cancelled before reading the result, since the result is not valid in
                ' those cases.
                RaiseEvent ByPostcode_CombinedCompleted(Me, New ByPostcode_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filtered postcode lookup: Building is sent as a second field next to Postcode and is
        ''' serialized in that position in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcodeFiltered", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcodeFiltered(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Five arguments at indices 0 to 4 follow the parameter list; swapping Building and
            ' Postcode in the array would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId})
            ' The answer comes back as the typed InterimResults object rather than a DataSet or
            ' CombinedResults.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the filtered lookup; the returned IAsyncResult is the only handle
        ''' to the pending call and must reach EndByPostcodeFiltered.
        ''' </summary>
        Public Function BeginByPostcodeFiltered(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the filtered lookup; exceptions from the request appear here, not in
        ''' BeginByPostcodeFiltered.
        ''' </summary>
        Public Function EndByPostcodeFiltered(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Blocks until the response arrives if the call is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub ByPostcodeFilteredAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcodeFilteredAsync(Postcode, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the filtered lookup and returns immediately; completion is signalled only by
        ''' ByPostcodeFilteredCompleted.
        ''' </summary>
        Public Overloads Sub ByPostcodeFilteredAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the callback on first use, keeping one delegate for all filtered calls made
            ' on this proxy instance.
            If (Me.ByPostcodeFilteredOperationCompleted Is Nothing) Then
                Me.ByPostcodeFilteredOperationCompleted = AddressOf Me.OnByPostcodeFilteredOperationCompleted
            End If
            ' The operation name here must match the attributed synchronous method, because
            ' InvokeAsync uses it to look up the serialization metadata.
            Me.InvokeAsync("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeFilteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the filtered lookup, posted by the base class once the response,
        ''' fault or cancellation is known.
        ''' </summary>
        Private Sub OnByPostcodeFilteredOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so RaiseEvent runs only when someone listens.
            If (Not (Me.ByPostcodeFilteredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in ByPostcodeFilteredCompletedEventArgs, passing through
                ' error, cancellation and userState unchanged.
                RaiseEvent ByPostcodeFilteredCompleted(Me, New ByPostcodeFilteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request fields as ByPostcodeFiltered, but bound to a separate service operation
        ''' whose response is deserialized as an ADO.NET DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcodeFiltered_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcodeFiltered_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The operation string differs from the typed version only by its _DataSet suffix, and
            ' that suffix is what selects the DataSet-returning endpoint.
            Dim results() As Object = Me.Invoke("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId})
            ' The DataSet is built from the XML in the response; a null result comes back as
            ' Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form of the DataSet filtered lookup; pair it only with
        ''' EndByPostcodeFiltered_DataSet.
        ''' </summary>
        Public Function BeginByPostcodeFiltered_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the DataSet from the earlier Begin call and rethrows any fault raised while the
        ''' call ran.
        ''' </summary>
        Public Function EndByPostcodeFiltered_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' results(0) is the DataSet; the array carries no out parameters for this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState; Nothing is forwarded so the full overload handles
        ''' everything.
        ''' </summary>
        Public Overloads Sub ByPostcodeFiltered_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcodeFiltered_DataSetAsync(Postcode, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet lookup; the result arrives through
        ''' ByPostcodeFiltered_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByPostcodeFiltered_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazy creation of the DataSet callback, kept apart from the typed filtered callback
            ' so each event fires only for its own operation.
            If (Me.ByPostcodeFiltered_DataSetOperationCompleted Is Nothing) Then
                Me.ByPostcodeFiltered_DataSetOperationCompleted = AddressOf Me.OnByPostcodeFiltered_DataSetOperationCompleted
            End If
            ' Same argument array as the typed filtered call, sent to the DataSet operation.
            Me.InvokeAsync("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeFiltered_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the DataSet filtered lookup.
        ''' </summary>
        Private Sub OnByPostcodeFiltered_DataSetOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification, even on error.
            If (Not (Me.ByPostcodeFiltered_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled must be checked before the handler reads the DataSet.
                RaiseEvent ByPostcodeFiltered_DataSetCompleted(Me, New ByPostcodeFiltered_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Area search: the four integers bound a rectangle by easting and northing. They are sent
        ''' as given, so this client does not check that each minimum is below its maximum.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByCoordinates", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByCoordinates(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Example: a call with EastingMin 400000, EastingMax 401000, NorthingMin 200000 and
            ' NorthingMax 201000 becomes elements 0 to 3 in that order, followed by Options and
            ' the three credentials at 4 to 7.
            Dim results() As Object = Me.Invoke("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId})
            ' The typed InterimResults is returned; a cast failure here means the response did not
            ' match the proxy's type.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the coordinate search with the same eight arguments plus callback
        ''' and state.
        ''' </summary>
        Public Function BeginByCoordinates(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array passed to BeginInvoke must keep the exact order used by ByCoordinates.
            Return Me.BeginInvoke("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the coordinate search started by BeginByCoordinates and returns its typed
        ''' results.
        ''' </summary>
        Public Function EndByCoordinates(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub ByCoordinatesAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByCoordinatesAsync(EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based coordinate search; returns at once and reports through
        ''' ByCoordinatesCompleted.
        ''' </summary>
        Public Overloads Sub ByCoordinatesAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' One cached callback per operation keeps completions for the coordinate search apart
            ' from the other operations.
            If (Me.ByCoordinatesOperationCompleted Is Nothing) Then
                Me.ByCoordinatesOperationCompleted = AddressOf Me.OnByCoordinatesOperationCompleted
            End If
            ' Options is sent as an opaque string; this code does not parse or validate it.
            Me.InvokeAsync("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, Me.ByCoordinatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the coordinate search outcome from the base class on the captured context.
        ''' </summary>
        Private Sub OnByCoordinatesOperationCompleted(ByVal arg As Object)
            ' Skips the work of building event args when no handler is attached.
            If (Not (Me.ByCoordinatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ByCoordinatesCompleted with the raw results so the typed args can expose
                ' them.
                RaiseEvent ByCoordinatesCompleted(Me, New ByCoordinatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of the coordinate search, bound to its own service operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByCoordinates_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByCoordinates_DataSet(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same eight-slot argument layout as ByCoordinates; only the operation name changes.
            Dim results() As Object = Me.Invoke("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId})
            ' Returns the deserialized DataSet, or Nothing for a null result.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form for the DataSet coordinate search.
        ''' </summary>
        Public Function BeginByCoordinates_DataSet(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the DataSet coordinate search; an IAsyncResult from BeginByCoordinates would yield
        ''' InterimResults and make this cast throw.
        ''' </summary>
        Public Function EndByCoordinates_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub ByCoordinates_DataSetAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByCoordinates_DataSetAsync(EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet coordinate search.
        ''' </summary>
        Public Overloads Sub ByCoordinates_DataSetAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByCoordinates_DataSetOperationCompleted Is Nothing) Then
                Me.ByCoordinates_DataSetOperationCompleted = AddressOf Me.OnByCoordinates_DataSetOperationCompleted
            End If
            ' Uses the cached callback for this operation only, so ByCoordinates_DataSetCompleted
            ' fires for these calls alone.
            Me.InvokeAsync("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, Me.ByCoordinates_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the DataSet coordinate search.
        ''' </summary>
        Private Sub OnByCoordinates_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByCoordinates_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base args' four parts straight into the operation-specific args type.
                RaiseEvent ByCoordinates_DataSetCompleted(Me, New ByCoordinates_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Outcode lookup: the fewest inputs of any operation here, one outcode plus the three
        ''' credential arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOutcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Four slots: Outcode at 0, then AccountCode, LicenseKey and MachineId.
            Dim results() As Object = Me.Invoke("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the outcode lookup.
        ''' </summary>
        Public Function BeginByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the outcode lookup and casts slot 0 to InterimResults.
        ''' </summary>
        Public Function EndByOutcode(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub ByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOutcodeAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based outcode lookup reporting through ByOutcodeCompleted.
        ''' </summary>
        Public Overloads Sub ByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByOutcodeOperationCompleted Is Nothing) Then
                Me.ByOutcodeOperationCompleted = AddressOf Me.OnByOutcodeOperationCompleted
            End If
            ' A distinct userState object per call is what lets a handler or CancelAsync target
            ' one of several pending outcode lookups.
            Me.InvokeAsync("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.ByOutcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the outcode lookup.
        ''' </summary>
        Private Sub OnByOutcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOutcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was cancelled through its userState before the
                ' response was processed.
                RaiseEvent ByOutcodeCompleted(Me, New ByOutcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of the outcode lookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOutcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same four-slot layout as ByOutcode, sent to the _DataSet operation.
            Dim results() As Object = Me.Invoke("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form of the DataSet outcode lookup.
        ''' </summary>
        Public Function BeginByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the DataSet outcode lookup and rethrows any failure from the request.
        ''' </summary>
        Public Function EndByOutcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub ByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOutcode_DataSetAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet outcode lookup.
        ''' </summary>
        Public Overloads Sub ByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByOutcode_DataSetOperationCompleted Is Nothing) Then
                Me.ByOutcode_DataSetOperationCompleted = AddressOf Me.OnByOutcode_DataSetOperationCompleted
            End If
            ' Sends the request through the cached ByOutcode_DataSet callback.
            Me.InvokeAsync("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.ByOutcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the DataSet outcode lookup.
        ''' </summary>
        Private Sub OnByOutcode_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOutcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds ByOutcode_DataSetCompletedEventArgs from the base args without changing
                ' them.
                RaiseEvent ByOutcode_DataSetCompleted(Me, New ByOutcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Organisation search narrowed by Town. The Fuzzy flag is sent to the service as a boolean
        ''' element; how it changes matching is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Six slots: Organisation, Town, Fuzzy, then the three credentials; Fuzzy is boxed as
            ' a Boolean in the Object array.
            Dim results() As Object = Me.Invoke("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the organisation search.
        ''' </summary>
        Public Function BeginByOrganisation(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the organisation search and returns InterimResults.
        ''' </summary>
        Public Function EndByOrganisation(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub ByOrganisationAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOrganisationAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based organisation search, reporting through ByOrganisationCompleted.
        ''' </summary>
        Public Overloads Sub ByOrganisationAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByOrganisationOperationCompleted Is Nothing) Then
                Me.ByOrganisationOperationCompleted = AddressOf Me.OnByOrganisationOperationCompleted
            End If
            ' Uses the cached callback created on the first call.
            Me.InvokeAsync("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByOrganisationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the organisation search.
        ''' </summary>
        Private Sub OnByOrganisationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with error, cancel flag and user state intact.
                RaiseEvent ByOrganisationCompleted(Me, New ByOrganisationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of the organisation search, with the same six inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation_DataSet(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Only the operation name differs from ByOrganisation.
            Dim results() As Object = Me.Invoke("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form of the DataSet organisation search.
        ''' </summary>
        Public Function BeginByOrganisation_DataSet(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends it; pair only with BeginByOrganisation_DataSet.
        ''' </summary>
        Public Function EndByOrganisation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Overload without userState.
        ''' </summary>
        Public Overloads Sub ByOrganisation_DataSetAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOrganisation_DataSetAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet organisation search.
        ''' </summary>
        Public Overloads Sub ByOrganisation_DataSetAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByOrganisation_DataSetOperationCompleted Is Nothing) Then
                Me.ByOrganisation_DataSetOperationCompleted = AddressOf Me.OnByOrganisation_DataSetOperationCompleted
            End If
            ' Sends the request with the cached callback for this operation.
            Me.InvokeAsync("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByOrganisation_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the DataSet organisation search.
        ''' </summary>
        Private Sub OnByOrganisation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisation_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ByOrganisation_DataSetCompleted only after the null check above.
                RaiseEvent ByOrganisation_DataSetCompleted(Me, New ByOrganisation_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combined organisation search: adds Language and ContentType enums, which XmlSerializer
        ''' writes as their member names, and returns CombinedResults rather than InterimResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation_Combined(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Eight slots, with Language and ContentType last; their order must match the
            ' parameter list, or each value is sent under the wrong element.
            Dim results() As Object = Me.Invoke("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType})
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the combined organisation search.
        ''' </summary>
        Public Function BeginByOrganisation_Combined(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends it and casts slot 0 to CombinedResults.
        ''' </summary>
        Public Function EndByOrganisation_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Overload that supplies Nothing as userState.
        ''' </summary>
        Public Overloads Sub ByOrganisation_CombinedAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByOrganisation_CombinedAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based combined organisation search.
        ''' </summary>
        Public Overloads Sub ByOrganisation_CombinedAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            If (Me.ByOrganisation_CombinedOperationCompleted Is Nothing) Then
                Me.ByOrganisation_CombinedOperationCompleted = AddressOf Me.OnByOrganisation_CombinedOperationCompleted
            End If
            ' The enums are boxed into the Object array and serialized by name when the request is
            ' sent.
            Me.InvokeAsync("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByOrganisation_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the combined organisation search.
        ''' </summary>
        Private Sub OnByOrganisation_CombinedOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisation_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base args into ByOrganisation_CombinedCompletedEventArgs unchanged.
                RaiseEvent ByOrganisation_CombinedCompleted(Me, New ByOrganisation_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Street search with the same Town and Fuzzy inputs as the organisation search.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Six slots: Street, Town, Fuzzy, then the credentials.
            Dim results() As Object = Me.Invoke("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Returns InterimResults; a null result comes back as Nothing.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the street search.
        ''' </summary>
        Public Function BeginByStreet(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the street search; failures from the request are rethrown here.
        ''' </summary>
        Public Function EndByStreet(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' Blocks if the response has not yet arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Convenience overload for the event-based street search.
        ''' </summary>
        Public Overloads Sub ByStreetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as userState to the overload that takes a state object.
            Me.ByStreetAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
    End Class
    
End Namespace
