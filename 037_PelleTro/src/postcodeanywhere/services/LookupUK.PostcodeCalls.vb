' Wraps a set of remote SOAP lookup operations as methods of a client proxy, covering lookups by
' postcode, by postcode and building, by a coordinate box, by outcode, by organisation and by
' street. Each operation comes in up to four shapes, and all of them funnel into the base class.
' There is a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and
' a pair of event-based Async overloads through InvokeAsync. For the event-based shape, each
' operation keeps its own instance state: a completion delegate field, created on first use and
' handed to InvokeAsync, and a private handler that turns the base class's completion arguments
' into a typed event. In every shape, the operation name string, the SOAP attribute on the
' blocking method and the order of values in the object array must agree, or the request is built
' wrongly.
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
        ''' Completion handler for the DataSet postcode lookup's event-based call. The base class
        ''' calls it once the request finishes, whether it succeeded, failed or was cancelled, and
        ''' it passes the outcome on without inspecting it.
        ''' </summary>
        Private Sub OnByPostcode_DataSetOperationCompleted(ByVal arg As Object)
            ' ByPostcode_DataSetCompletedEvent is the backing delegate that Visual Basic creates
            ' for the ByPostcode_DataSetCompleted event. When no handler is attached it is
            ' Nothing, and the whole notification is skipped, including building the args object.
            If (Not (Me.ByPostcode_DataSetCompletedEvent) Is Nothing) Then
                ' The Object parameter exists only to fit the callback delegate type that
                ' InvokeAsync accepts. InvokeAsync hands over an InvokeCompletedEventArgs, so this
                ' direct cast holds for calls started by this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four outcome parts are forwarded unchanged. Results is the whole reply
                ' array, Error carries any exception such as a SOAP fault, Cancelled is set after
                ' CancelAsync, and UserState is the token given to the Async overload, which lets
                ' a handler tell overlapping calls apart.
                RaiseEvent ByPostcode_DataSetCompleted(Me, New ByPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service
        ''' description. With document/literal wrapped style, the six arguments are sent as child
        ''' elements of one element named ByPostcode_Combined, each named after its parameter, so
        ''' renaming a parameter changes the request on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode_Combined(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Invoke finds this method by the name string, reads its SOAP attribute, serializes
            ' the array in order and blocks until the reply arrives. A transport failure or a SOAP
            ' fault surfaces here as an exception, so in that case nothing is returned.
            Dim results() As Object = Me.Invoke("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' The reply array holds the return value first, followed by any out values. This
            ' operation has none, so only index 0 is read and cast to CombinedResults.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback runs when the
        ''' reply is in, and the returned IAsyncResult must later be passed to
        ''' EndByPostcode_Combined to get the result or see the error.
        ''' </summary>
        Public Function BeginByPostcode_Combined(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the request has not finished yet. An error raised during the call is thrown
        ''' here, not from the Begin method.
        ''' </summary>
        Public Function EndByPostcode_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Shortest event-based form: it forwards Nothing as the user state. Handlers of
        ''' ByPostcode_CombinedCompleted therefore cannot tell apart several calls started this way
        ''' by their UserState.
        ''' </summary>
        Public Overloads Sub ByPostcode_CombinedAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByPostcode_CombinedAsync(Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting for the reply. The outcome arrives later through the
        ''' ByPostcode_CombinedCompleted event, which OnByPostcode_CombinedOperationCompleted
        ''' raises.
        ''' </summary>
        Public Overloads Sub ByPostcode_CombinedAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' The callback delegate is built on first use and kept in the field, so every later
            ' call on this instance reuses the same delegate instead of allocating a new one.
            If (Me.ByPostcode_CombinedOperationCompleted Is Nothing) Then
                Me.ByPostcode_CombinedOperationCompleted = AddressOf Me.OnByPostcode_CombinedOperationCompleted
            End If
            ' The userState given here is the key that CancelAsync takes to cancel this particular
            ' call. It also comes back as UserState in the completion event's arguments.
            Me.InvokeAsync("ByPostcode_Combined", New Object() {Postcode, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByPostcode_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same translation as the DataSet postcode handler above, but it wraps the outcome in
        ''' ByPostcode_CombinedCompletedEventArgs so that handlers of this operation's event receive
        ''' the args type tied to it.
        ''' </summary>
        Private Sub OnByPostcode_CombinedOperationCompleted(ByVal arg As Object)
            ' Nothing is built or raised unless a handler is attached to
            ' ByPostcode_CombinedCompleted.
            If (Not (Me.ByPostcode_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByPostcode_CombinedCompleted(Me, New ByPostcode_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filtered postcode lookup: the Building value is sent between Postcode and AccountCode,
        ''' in that element order, inside the wrapped ByPostcodeFiltered request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcodeFiltered", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcodeFiltered(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The array order Postcode, Building, AccountCode, LicenseKey, MachineId mirrors the
            ' parameter list. Swapping two of these string entries would still compile but would
            ' send each value under the other's element name.
            Dim results() As Object = Me.Invoke("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId})
            ' The Begin and Async forms below build the same five-value array. If the operation
            ' gains a parameter, all three arrays and signatures have to change together.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the filtered lookup. The asyncState value is kept on the returned
        ''' IAsyncResult as AsyncState, so the callback can recover it.
        ''' </summary>
        Public Function BeginByPostcodeFiltered(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginByPostcodeFiltered: the IAsyncResult it takes must be the one that
        ''' method returned. It returns only after the reply has been read.
        ''' </summary>
        Public Function EndByPostcodeFiltered(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state, so a CancelAsync call has no key to pick out
        ''' this request.
        ''' </summary>
        Public Overloads Sub ByPostcodeFilteredAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcodeFilteredAsync(Postcode, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based filtered lookup. It returns at once, and the result is delivered through
        ''' ByPostcodeFilteredCompleted.
        ''' </summary>
        Public Overloads Sub ByPostcodeFilteredAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate once per instance, so later calls reuse it.
            If (Me.ByPostcodeFilteredOperationCompleted Is Nothing) Then
                Me.ByPostcodeFilteredOperationCompleted = AddressOf Me.OnByPostcodeFilteredOperationCompleted
            End If
            ' Sends the same five values in the same order as the blocking form.
            ' OnByPostcodeFilteredOperationCompleted is called when the request completes.
            Me.InvokeAsync("ByPostcodeFiltered", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeFilteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion arguments into ByPostcodeFilteredCompletedEventArgs,
        ''' forwarding the result array, error, cancel flag and user state.
        ''' </summary>
        Private Sub OnByPostcodeFilteredOperationCompleted(ByVal arg As Object)
            ' Skips the notification when no handler is attached to ByPostcodeFilteredCompleted.
            If (Not (Me.ByPostcodeFilteredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByPostcodeFilteredCompleted(Me, New ByPostcodeFilteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as ByPostcodeFiltered, but the reply is read as a System.Data.DataSet, so
        ''' callers work with its tables and rows instead of an InterimResults object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcodeFiltered_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcodeFiltered_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId})
            ' DataSet is a class, so if the reply carries no value the cast yields Nothing rather
            ' than throwing. Callers should check for that before reading its Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the DataSet filtered lookup without blocking. The callback runs when the reply is
        ''' in, and EndByPostcodeFiltered_DataSet must then be called with the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginByPostcodeFiltered_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call, rethrowing any failure from the request, and casts the first
        ''' reply value to DataSet.
        ''' </summary>
        Public Function EndByPostcodeFiltered_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByPostcodeFiltered_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcodeFiltered_DataSetAsync(Postcode, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet filtered lookup. The result arrives through
        ''' ByPostcodeFiltered_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByPostcodeFiltered_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first call and keeps it for later calls.
            If (Me.ByPostcodeFiltered_DataSetOperationCompleted Is Nothing) Then
                Me.ByPostcodeFiltered_DataSetOperationCompleted = AddressOf Me.OnByPostcodeFiltered_DataSetOperationCompleted
            End If
            ' The user state passed here comes back unchanged in the event args and can be passed
            ' to CancelAsync to stop this request.
            Me.InvokeAsync("ByPostcodeFiltered_DataSet", New Object() {Postcode, Building, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeFiltered_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for the DataSet filtered lookup. It copies the four outcome parts into
        ''' ByPostcodeFiltered_DataSetCompletedEventArgs.
        ''' </summary>
        Private Sub OnByPostcodeFiltered_DataSetOperationCompleted(ByVal arg As Object)
            ' Avoids raising the event when nobody listens.
            If (Not (Me.ByPostcodeFiltered_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByPostcodeFiltered_DataSetCompleted(Me, New ByPostcodeFiltered_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Coordinate-box lookup: four Integer bounds and an Options string are sent ahead of the
        ''' three account values, in that element order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByCoordinates", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByCoordinates(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The four Integer values are boxed into the object array and serialized as numbers.
            ' Nothing here compares minimum with maximum, so the bounds go out exactly as given;
            ' for example, EastingMin 500000 with EastingMax 400000 is sent unchanged.
            Dim results() As Object = Me.Invoke("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId})
            ' The first reply value is cast to InterimResults; no other reply value is read.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the coordinate lookup. The eight operation values come first, then the
        ''' callback and the state object.
        ''' </summary>
        Public Function BeginByCoordinates(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the coordinate request ends and rethrows any error from it.
        ''' </summary>
        Public Function EndByCoordinates(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state to the overload that starts the call.
        ''' </summary>
        Public Overloads Sub ByCoordinatesAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByCoordinatesAsync(EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based coordinate lookup, which reports through ByCoordinatesCompleted.
        ''' </summary>
        Public Overloads Sub ByCoordinatesAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Builds the completion delegate once and reuses it on later calls.
            If (Me.ByCoordinatesOperationCompleted Is Nothing) Then
                Me.ByCoordinatesOperationCompleted = AddressOf Me.OnByCoordinatesOperationCompleted
            End If
            ' Same eight values in the same order as the blocking form, so the request body is
            ' identical and only the delivery of the result differs.
            Me.InvokeAsync("ByCoordinates", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, Me.ByCoordinatesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ByCoordinatesCompleted with the completed call's results, error, cancel flag and
        ''' user state.
        ''' </summary>
        Private Sub OnByCoordinatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByCoordinatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByCoordinatesCompleted(Me, New ByCoordinatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet variant of the coordinate lookup, taking the same eight inputs and returning a
        ''' System.Data.DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByCoordinates_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByCoordinates_DataSet(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Uses the ByCoordinates_DataSet operation name. The parameter values match
            ' ByCoordinates, so only the name string and the reply type tell the two apart.
            Dim results() As Object = Me.Invoke("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId})
            ' A reply with no value yields Nothing from this cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the DataSet coordinate lookup. The returned IAsyncResult goes to
        ''' EndByCoordinates_DataSet.
        ''' </summary>
        Public Function BeginByCoordinates_DataSet(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed and returns the DataSet held at index 0 of the reply.
        ''' </summary>
        Public Function EndByCoordinates_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByCoordinates_DataSetAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByCoordinates_DataSetAsync(EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet coordinate lookup, which reports through
        ''' ByCoordinates_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByCoordinates_DataSetAsync(ByVal EastingMin As Integer, ByVal EastingMax As Integer, ByVal NorthingMin As Integer, ByVal NorthingMax As Integer, ByVal Options As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates this operation's completion delegate.
            If (Me.ByCoordinates_DataSetOperationCompleted Is Nothing) Then
                Me.ByCoordinates_DataSetOperationCompleted = AddressOf Me.OnByCoordinates_DataSetOperationCompleted
            End If
            ' Starts the request on the base class, which calls the handler below when the request
            ' ends.
            Me.InvokeAsync("ByCoordinates_DataSet", New Object() {EastingMin, EastingMax, NorthingMin, NorthingMax, Options, AccountCode, LicenseKey, MachineId}, Me.ByCoordinates_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion arguments for ByCoordinates_DataSetCompleted.
        ''' </summary>
        Private Sub OnByCoordinates_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByCoordinates_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByCoordinates_DataSetCompleted(Me, New ByCoordinates_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Outcode lookup with a single search string, followed by the account values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOutcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Four values in parameter order: Outcode, AccountCode, LicenseKey, MachineId.
            Dim results() As Object = Me.Invoke("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            ' Only the first reply value is read, as InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Starts the outcode lookup without blocking. EndByOutcode must be called with the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the InterimResults of the finished call and rethrows any error raised during it.
        ''' </summary>
        Public Function EndByOutcode(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOutcodeAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based outcode lookup, which reports through ByOutcodeCompleted.
        ''' </summary>
        Public Overloads Sub ByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Keeps one completion delegate per instance for this operation.
            If (Me.ByOutcodeOperationCompleted Is Nothing) Then
                Me.ByOutcodeOperationCompleted = AddressOf Me.OnByOutcodeOperationCompleted
            End If
            ' The same four values as the blocking form, paired with this operation's completion
            ' delegate.
            Me.InvokeAsync("ByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.ByOutcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Copies the completed call's outcome into ByOutcodeCompletedEventArgs.
        ''' </summary>
        Private Sub OnByOutcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOutcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByOutcodeCompleted(Me, New ByOutcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet variant of the outcode lookup, with the same inputs and a reply read as a
        ''' System.Data.DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOutcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Operation name ByOutcode_DataSet, with the same four values in order.
            Dim results() As Object = Me.Invoke("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            ' Yields Nothing when the reply carries no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form for the DataSet outcode lookup. Pass its result to EndByOutcode_DataSet.
        ''' </summary>
        Public Function BeginByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the request started by BeginByOutcode_DataSet and casts the first reply value.
        ''' </summary>
        Public Function EndByOutcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOutcode_DataSetAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet outcode lookup, which reports through ByOutcode_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the completion delegate only once.
            If (Me.ByOutcode_DataSetOperationCompleted Is Nothing) Then
                Me.ByOutcode_DataSetOperationCompleted = AddressOf Me.OnByOutcode_DataSetOperationCompleted
            End If
            ' Hands the request to InvokeAsync. The user state comes back in the event args.
            Me.InvokeAsync("ByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.ByOutcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ByOutcode_DataSetCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnByOutcode_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOutcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByOutcode_DataSetCompleted(Me, New ByOutcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Organisation lookup: Organisation and Town strings plus a Fuzzy Boolean, which is sent
        ''' as an XML boolean element, followed by the account values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The Boolean is boxed into the array between Town and AccountCode, matching the
            ' parameter order.
            Dim results() As Object = Me.Invoke("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Casts the first reply value to InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the organisation lookup. The state object travels on the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginByOrganisation(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the organisation request ends and returns its InterimResults.
        ''' </summary>
        Public Function EndByOrganisation(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByOrganisationAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOrganisationAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based organisation lookup, which reports through ByOrganisationCompleted.
        ''' </summary>
        Public Overloads Sub ByOrganisationAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Builds the completion delegate on the first call and then reuses it.
            If (Me.ByOrganisationOperationCompleted Is Nothing) Then
                Me.ByOrganisationOperationCompleted = AddressOf Me.OnByOrganisationOperationCompleted
            End If
            ' The same six values as the blocking form.
            Me.InvokeAsync("ByOrganisation", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByOrganisationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the completed call's outcome to ByOrganisationCompleted handlers.
        ''' </summary>
        Private Sub OnByOrganisationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByOrganisationCompleted(Me, New ByOrganisationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet variant of the organisation lookup, with the same six inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation_DataSet(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Operation name ByOrganisation_DataSet, with the values in parameter order.
            Dim results() As Object = Me.Invoke("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Nothing comes back when the reply holds no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Finish it with EndByOrganisation_DataSet.
        ''' </summary>
        Public Function BeginByOrganisation_DataSet(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the finished call and rethrows any error from it.
        ''' </summary>
        Public Function EndByOrganisation_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByOrganisation_DataSetAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByOrganisation_DataSetAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet organisation lookup, which reports through
        ''' ByOrganisation_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByOrganisation_DataSetAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate.
            If (Me.ByOrganisation_DataSetOperationCompleted Is Nothing) Then
                Me.ByOrganisation_DataSetOperationCompleted = AddressOf Me.OnByOrganisation_DataSetOperationCompleted
            End If
            ' Passes the user state through, so it can be given to CancelAsync and comes back in
            ' the event args.
            Me.InvokeAsync("ByOrganisation_DataSet", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByOrganisation_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome for ByOrganisation_DataSetCompleted.
        ''' </summary>
        Private Sub OnByOrganisation_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisation_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByOrganisation_DataSetCompleted(Me, New ByOrganisation_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combined organisation lookup: the organisation inputs plus Language and ContentType enum
        ''' values, which XmlSerializer writes by default as the enum member's name. Renaming an
        ''' enum member can therefore change the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByOrganisation_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByOrganisation_Combined(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' The eight values are in parameter order, with the two enum values last.
            Dim results() As Object = Me.Invoke("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Casts the first reply value to CombinedResults, the same return type as
            ' ByPostcode_Combined.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the combined organisation lookup. The callback and state follow the eight
        ''' operation values.
        ''' </summary>
        Public Function BeginByOrganisation_Combined(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the combined organisation request and returns its CombinedResults.
        ''' </summary>
        Public Function EndByOrganisation_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ByOrganisation_CombinedAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByOrganisation_CombinedAsync(Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based combined organisation lookup, which reports through
        ''' ByOrganisation_CombinedCompleted.
        ''' </summary>
        Public Overloads Sub ByOrganisation_CombinedAsync(ByVal Organisation As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Creates the completion delegate once per instance.
            If (Me.ByOrganisation_CombinedOperationCompleted Is Nothing) Then
                Me.ByOrganisation_CombinedOperationCompleted = AddressOf Me.OnByOrganisation_CombinedOperationCompleted
            End If
            ' The same eight values as the blocking form, including both enum values.
            Me.InvokeAsync("ByOrganisation_Combined", New Object() {Organisation, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByOrganisation_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ByOrganisation_CombinedCompleted with the completed call's outcome.
        ''' </summary>
        Private Sub OnByOrganisation_CombinedOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByOrganisation_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByOrganisation_CombinedCompleted(Me, New ByOrganisation_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Street lookup with the same parameter layout as ByOrganisation: a search string, Town
        ''' and Fuzzy, then the account values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Six values in parameter order under the operation name ByStreet.
            Dim results() As Object = Me.Invoke("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Only the first reply value is read, as InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Starts the street lookup without blocking. EndByStreet must be called with the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginByStreet(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the street request and rethrows any error raised during it.
        ''' </summary>
        Public Function EndByStreet(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes a user state, passing Nothing.
        ''' </summary>
        Public Overloads Sub ByStreetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreetAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
    End Class
    
End Namespace
