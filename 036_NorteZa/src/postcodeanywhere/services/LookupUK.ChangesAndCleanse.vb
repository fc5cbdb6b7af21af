' Client-side SOAP calls to a remote lookup service covering a radial nearest search, a list of
' changes between two dates, single and batch address cleansing, batch fetch by ID, and postcode
' statistics. Most operations come in a typed-result form and a DataSet form. Each operation has
' three calling styles, and all three rely on the SoapHttpClientProtocol base: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async
' overload through InvokeAsync. In every style the arguments are packed into an object array in
' declaration order, and element 0 of the reply array is cast to the declared result type. The
' event-based path caches one completion callback per operation in an instance field on first use,
' and that callback raises the matching Completed event only when a handler is attached.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearestRadial", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearestRadial(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Invoke finds the SOAP metadata by this operation-name string, so the string must
            ' match the attributed method and the array must follow its parameter order; Origin
            ' sits at index 0 and MachineId at index 6. The call blocks until the reply arrives,
            ' and a SOAP fault or transport failure is thrown as an exception here, never
            ' returned.
            Dim results() As Object = Me.Invoke("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' Index 0 of the reply array holds the return value, and this operation has no out or
            ' ByRef parameters to fill further slots. CType turns the untyped element into
            ' NearestResults and throws InvalidCastException if the element has another type.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearestRadial(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the same exchange without blocking and returns the IAsyncResult
            ' that EndStoredNearestRadial needs. The callback runs when the exchange ends, and
            ' asyncState comes back as the result's AsyncState. The string, not this method's own
            ' name, selects the SoapDocumentMethod settings declared on StoredNearestRadial.
            Return Me.BeginInvoke("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearestRadial(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' EndInvoke waits if the exchange is still running and rethrows any failure from it,
            ' so errors from a Begin call appear only here. asyncResult must be the value
            ' BeginStoredNearestRadial returned on this same proxy instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the reply the same way the blocking call does, so both styles yield the same
            ' NearestResults.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearestRadialAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the userState overload with Nothing, so handlers see UserState as
            ' Nothing for calls made this way and cannot match them to a request by that value.
            Me.StoredNearestRadialAsync(Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearestRadialAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance on the first Async call
            ' and reused by every later one. All StoredNearestRadialAsync completions therefore
            ' pass through one method.
            If (Me.StoredNearestRadialOperationCompleted Is Nothing) Then
                Me.StoredNearestRadialOperationCompleted = AddressOf Me.OnStoredNearestRadialOperationCompleted
            End If
            ' InvokeAsync returns at once. When the exchange ends, the base class calls the cached
            ' callback through the synchronization context captured here, so in a UI application
            ' the event is raised on the thread that made this call.
            Me.InvokeAsync("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestRadialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs for each finished StoredNearestRadialAsync call, whether it succeeded, failed or
        ''' was cancelled. arg is the completion data built by the base class.
        ''' </summary>
        Private Sub OnStoredNearestRadialOperationCompleted(ByVal arg As Object)
            ' The event's backing field stays Nothing while no handler is subscribed. In that case
            ' the result, including any error, is dropped without notice.
            If (Not (Me.StoredNearestRadialCompletedEvent) Is Nothing) Then
                ' The callback signature takes Object, so the completion data must be cast back
                ' before its members can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go into operation-specific args, so
                ' handlers get a typed result instead of indexing an object array. The sender is
                ' this proxy.
                RaiseEvent StoredNearestRadialCompleted(Me, New StoredNearestRadialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearestRadial_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearestRadial_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Takes the same seven arguments as StoredNearestRadial but uses a separate SOAP
            ' action. The reply is deserialized as a System.Data.DataSet instead of
            ' NearestResults.
            Dim results() As Object = Me.Invoke("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The DataSet form lets callers read results as tables and rows without the typed
            ' result classes. Element 0 is still the only value returned.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearestRadial_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet form is a separate operation on the wire, so a call started here must be
            ' finished with EndStoredNearestRadial_DataSet and not with EndStoredNearestRadial.
            Return Me.BeginInvoke("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearestRadial_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the exchange started by BeginStoredNearestRadial_DataSet completes, and
            ' rethrows its failure if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A successful exchange yields a DataSet here, so the cast matches the declared return
            ' type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearestRadial_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Both Async overloads end up in the one that takes userState, so they share the same
            ' cached callback and event.
            Me.StoredNearestRadial_DataSetAsync(Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearestRadial_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Uses its own callback field, separate from the typed variant's, so subscribers to
            ' StoredNearestRadialCompleted are never told about DataSet calls and the reverse.
            If (Me.StoredNearestRadial_DataSetOperationCompleted Is Nothing) Then
                Me.StoredNearestRadial_DataSetOperationCompleted = AddressOf Me.OnStoredNearestRadial_DataSetOperationCompleted
            End If
            ' The operation-name string decides which serialization settings apply. Putting
            ' another operation's name here would send these arguments under that operation's SOAP
            ' action.
            Me.InvokeAsync("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestRadial_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked on completion of StoredNearestRadial_DataSetAsync only, because only that method
        ''' registers it.
        ''' </summary>
        Private Sub OnStoredNearestRadial_DataSetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the DataSet and any error are discarded.
            If (Not (Me.StoredNearestRadial_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry Error and Cancelled next to the results, so a handler can tell a
                ' failed or cancelled call from a real reply.
                RaiseEvent StoredNearestRadial_DataSetCompleted(Me, New StoredNearestRadial_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Changes", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Changes(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As ChangesResults
            ' StartDate is declared as Date and EndDate as String, so the serializer writes
            ' StartDate as an XML dateTime and EndDate as the text the caller passed. The five
            ' values keep declaration order, StartDate at index 0 and MachineId at index 4.
            Dim results() As Object = Me.Invoke("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId})
            ' A SOAP fault never reaches this line because Invoke throws first. Reaching it means
            ' element 0 holds the ChangesResults reply.
            Return CType(results(0),ChangesResults)
        End Function
        
        '''<remarks/>
        Public Function BeginChanges(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the same five values in the same order as the blocking call. A different order
            ' here would put the values into the wrong request elements.
            Return Me.BeginInvoke("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndChanges(ByVal asyncResult As System.IAsyncResult) As ChangesResults
            ' Returns the typed ChangesResults after the exchange started by BeginChanges has
            ' finished. If it has not finished yet, the caller is blocked until it does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the return type declared on the attributed Changes method.
            Return CType(results(0),ChangesResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChangesAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Convenience overload for callers with no request token; handlers receive Nothing as
            ' UserState.
            Me.ChangesAsync(StartDate, EndDate, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChangesAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The cached delegate targets OnChangesOperationCompleted, so every ChangesAsync
            ' completion on this instance is routed there.
            If (Me.ChangesOperationCompleted Is Nothing) Then
                Me.ChangesOperationCompleted = AddressOf Me.OnChangesOperationCompleted
            End If
            ' With several ChangesAsync calls outstanding, events may arrive in reply order rather
            ' than call order, so userState is the way to pair each event with its request.
            Me.InvokeAsync("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, Me.ChangesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class completion data into a ChangesCompleted event for this proxy.
        ''' </summary>
        Private Sub OnChangesOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of ChangesCompleted so that RaiseEvent is skipped when no
            ' handler is attached.
            If (Not (Me.ChangesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ChangesCompletedEventArgs receives the raw results array, so the typed
                ' ChangesResults is reached through that args type.
                RaiseEvent ChangesCompleted(Me, New ChangesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Changes_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Changes_DataSet(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Sends the same arguments as Changes under its own SOAP action and deserializes the
            ' reply into a DataSet.
            Dim results() As Object = Me.Invoke("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginChanges_DataSet(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DataSet form asynchronously. The IAsyncResult returned here only works
            ' with EndChanges_DataSet.
            Return Me.BeginInvoke("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndChanges_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the exchange to finish and rethrows a fault or transport error raised
            ' during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Changes_DataSetAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Supplies Nothing as userState and defers to the full overload.
            Me.Changes_DataSetAsync(StartDate, EndDate, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Changes_DataSetAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The callback field is set once per instance and is separate from the one used by
            ' ChangesAsync.
            If (Me.Changes_DataSetOperationCompleted Is Nothing) Then
                Me.Changes_DataSetOperationCompleted = AddressOf Me.OnChanges_DataSetOperationCompleted
            End If
            ' Queues the call and returns; the outcome arrives only through
            ' Changes_DataSetCompleted.
            Me.InvokeAsync("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, Me.Changes_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Changes_DataSetCompleted for each completed Changes_DataSetAsync call.
        ''' </summary>
        Private Sub OnChanges_DataSetOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed, the completion produces no event at all.
            If (Not (Me.Changes_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet result, error, cancel flag and user token all come from the same
                ' completion data.
                RaiseEvent Changes_DataSetCompleted(Me, New Changes_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Cleanse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cleanse(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As CleanseResults
            ' Nine values in declaration order: the six address parts first, then the three
            ' account values. Postcode is at index 0, Address at index 5 and MachineId at index 8.
            ' In the wrapped literal style each parameter name becomes the element name in the
            ' request, so renaming a parameter changes the XML sent.
            Dim results() As Object = Me.Invoke("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId})
            ' Element 0 of the reply is cast to CleanseResults, the return type declared for this
            ' operation.
            Return CType(results(0),CleanseResults)
        End Function
        
        '''<remarks/>
        Public Function BeginCleanse(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts Cleanse without blocking. The argument array must match the blocking call
            ' element for element, because serialization follows the attributed Cleanse signature.
            Return Me.BeginInvoke("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCleanse(ByVal asyncResult As System.IAsyncResult) As CleanseResults
            ' Collects the CleanseResults for a call started with BeginCleanse, blocking until the
            ' reply is in and rethrowing any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CleanseResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CleanseAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' The short overload passes Nothing as the token, so it is suited to one call at a
            ' time when callers need to match results to requests.
            Me.CleanseAsync(Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CleanseAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the shared completion delegate for every CleanseAsync call on this
            ' instance.
            If (Me.CleanseOperationCompleted Is Nothing) Then
                Me.CleanseOperationCompleted = AddressOf Me.OnCleanseOperationCompleted
            End If
            ' Returns right away; the nine values are serialized and sent by the base class in the
            ' background.
            Me.InvokeAsync("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, Me.CleanseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for CleanseAsync, reached through the delegate cached in
        ''' CleanseOperationCompleted.
        ''' </summary>
        Private Sub OnCleanseOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event, and a failed call then goes unreported.
            If (Not (Me.CleanseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base class results through unchanged, keeping the caller's userState
                ' for matching.
                RaiseEvent CleanseCompleted(Me, New CleanseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Cleanse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cleanse_DataSet(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same nine values and order as Cleanse; only the SOAP action and the DataSet result
            ' type differ.
            Dim results() As Object = Me.Invoke("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginCleanse_DataSet(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the DataSet cleanse; finish it only with EndCleanse_DataSet.
            Return Me.BeginInvoke("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCleanse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the reply is in, then returns it or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Cleanse_DataSetAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Defaults the user token to Nothing before delegating.
            Me.Cleanse_DataSetAsync(Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Cleanse_DataSetAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Keeps its own callback, separate from CleanseAsync, so each variant raises only its
            ' own event.
            If (Me.Cleanse_DataSetOperationCompleted Is Nothing) Then
                Me.Cleanse_DataSetOperationCompleted = AddressOf Me.OnCleanse_DataSetOperationCompleted
            End If
            ' The DataSet reply surfaces through Cleanse_DataSetCompleted on the captured
            ' synchronization context.
            Me.InvokeAsync("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, Me.Cleanse_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Finishes each Cleanse_DataSetAsync call by raising its event if anyone is listening.
        ''' </summary>
        Private Sub OnCleanse_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Cleanse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results, error, cancel flag and token in
                ' Cleanse_DataSetCompletedEventArgs.
                RaiseEvent Cleanse_DataSetCompleted(Me, New Cleanse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchCleanse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchCleanse(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' Addresses is one element of the argument array, so the whole string array is
            ' serialized as a single request parameter with one child element per entry. Language
            ' and ContentType are enums, which the XML serializer writes by member name.
            Dim results() As Object = Me.Invoke("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' AddressResults is also the return type of BatchFetch, so both batch operations
            ' return the same result shape.
            Return CType(results(0),AddressResults)
        End Function
        
        '''<remarks/>
        Public Function BeginBatchCleanse(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the batch cleanse. The caller should not change the Addresses array until the
            ' call has finished, because the array is serialized by the base class while the call
            ' runs.
            Return Me.BeginInvoke("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBatchCleanse(ByVal asyncResult As System.IAsyncResult) As AddressResults
            ' Completes a BeginBatchCleanse call, rethrowing any failure and otherwise returning
            ' the AddressResults reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BatchCleanseAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as userState, so completions made through this overload carry
            ' no token.
            Me.BatchCleanseAsync(Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BatchCleanseAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the callback for BatchCleanseAsync once and keeps it for later calls on this
            ' proxy.
            If (Me.BatchCleanseOperationCompleted Is Nothing) Then
                Me.BatchCleanseOperationCompleted = AddressOf Me.OnBatchCleanseOperationCompleted
            End If
            ' Sends the six values in the same order as BatchCleanse: Addresses at index 0 and
            ' MachineId at index 5.
            Me.InvokeAsync("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchCleanseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dispatches BatchCleanseAsync completions to subscribers of BatchCleanseCompleted.
        ''' </summary>
        Private Sub OnBatchCleanseOperationCompleted(ByVal arg As Object)
            ' Returns silently when BatchCleanseCompleted has no handler.
            If (Not (Me.BatchCleanseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed AddressResults is carried in the Results array handed to the args
                ' constructor.
                RaiseEvent BatchCleanseCompleted(Me, New BatchCleanseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchCleanse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchCleanse_DataSet(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same six arguments as BatchCleanse, sent under the DataSet action, with the reply
            ' read as tables instead of AddressResults.
            Dim results() As Object = Me.Invoke("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginBatchCleanse_DataSet(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DataSet batch cleanse asynchronously; pair it with
            ' EndBatchCleanse_DataSet.
            Return Me.BeginInvoke("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBatchCleanse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the DataSet, or rethrows the exchange's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BatchCleanse_DataSetAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Token-less overload, delegating with Nothing.
            Me.BatchCleanse_DataSetAsync(Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BatchCleanse_DataSetAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Separate cached callback, so BatchCleanse_DataSetCompleted fires only for this
            ' variant.
            If (Me.BatchCleanse_DataSetOperationCompleted Is Nothing) Then
                Me.BatchCleanse_DataSetOperationCompleted = AddressOf Me.OnBatchCleanse_DataSetOperationCompleted
            End If
            ' Queues the DataSet batch cleanse and returns immediately.
            Me.InvokeAsync("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchCleanse_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises BatchCleanse_DataSetCompleted for each finished BatchCleanse_DataSetAsync call.
        ''' </summary>
        Private Sub OnBatchCleanse_DataSetOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.BatchCleanse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion outcome to BatchCleanse_DataSetCompletedEventArgs for typed
                ' access.
                RaiseEvent BatchCleanse_DataSetCompleted(Me, New BatchCleanse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchFetch", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchFetch(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' IDs replaces Addresses, while the other five arguments and their order match
            ' BatchCleanse. On the wire the two calls differ in the first element's name and in
            ' the SOAP action.
            Dim results() As Object = Me.Invoke("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Returns the same AddressResults type as BatchCleanse, so code that reads batch
            ' cleanse replies can read these too.
            Return CType(results(0),AddressResults)
        End Function
        
        '''<remarks/>
        Public Function BeginBatchFetch(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins BatchFetch without blocking; the IDs array is serialized as one parameter, as
            ' in the blocking call.
            Return Me.BeginInvoke("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBatchFetch(ByVal asyncResult As System.IAsyncResult) As AddressResults
            ' Ends a BeginBatchFetch call, blocking if it is still in flight and rethrowing its
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BatchFetchAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Delegates with Nothing as the user token.
            Me.BatchFetchAsync(IDs, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BatchFetchAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the BatchFetchAsync callback on first use and reuses it afterwards.
            If (Me.BatchFetchOperationCompleted Is Nothing) Then
                Me.BatchFetchOperationCompleted = AddressOf Me.OnBatchFetchOperationCompleted
            End If
            ' IDs at index 0 through MachineId at index 5, matching the BatchFetch parameter list.
            Me.InvokeAsync("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchFetchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns each BatchFetchAsync completion into a BatchFetchCompleted event.
        ''' </summary>
        Private Sub OnBatchFetchOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is discarded.
            If (Not (Me.BatchFetchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed AddressResults is passed inside Results, with the error and cancel
                ' state beside it.
                RaiseEvent BatchFetchCompleted(Me, New BatchFetchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchFetch_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchFetch_DataSet(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same arguments as BatchFetch, deserialized into a DataSet under the DataSet action.
            Dim results() As Object = Me.Invoke("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginBatchFetch_DataSet(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the DataSet batch fetch; the IAsyncResult belongs to EndBatchFetch_DataSet.
            Return Me.BeginInvoke("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBatchFetch_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks for the reply and rethrows any exchange error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BatchFetch_DataSetAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing for userState.
            Me.BatchFetch_DataSetAsync(IDs, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BatchFetch_DataSetAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Own cached callback, independent of BatchFetchAsync.
            If (Me.BatchFetch_DataSetOperationCompleted Is Nothing) Then
                Me.BatchFetch_DataSetOperationCompleted = AddressOf Me.OnBatchFetch_DataSetOperationCompleted
            End If
            ' Returns at once; the result arrives through BatchFetch_DataSetCompleted.
            Me.InvokeAsync("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchFetch_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler registered only by BatchFetch_DataSetAsync.
        ''' </summary>
        Private Sub OnBatchFetch_DataSetOperationCompleted(ByVal arg As Object)
            ' Raises nothing when there is no subscriber.
            If (Not (Me.BatchFetch_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Gives handlers the DataSet outcome wrapped in
                ' BatchFetch_DataSetCompletedEventArgs.
                RaiseEvent BatchFetch_DataSetCompleted(Me, New BatchFetch_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' The shortest argument list here: the postcode at index 0, then the three account
            ' values. Unlike the other operations in this class, it has no DataSet variant.
            Dim results() As Object = Me.Invoke("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to StatisticsResults, the declared return type.
            Return CType(results(0),StatisticsResults)
        End Function
        
        '''<remarks/>
        Public Function BeginStatisticsByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the statistics request asynchronously with the same four values in the same
            ' order.
            Return Me.BeginInvoke("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStatisticsByPostcode(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            ' Returns StatisticsResults once BeginStatisticsByPostcode's exchange completes,
            ' rethrowing any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StatisticsResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StatisticsByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Convenience overload with no user token.
            Me.StatisticsByPostcodeAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StatisticsByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the completion delegate on first use for all later StatisticsByPostcodeAsync
            ' calls on this instance.
            If (Me.StatisticsByPostcodeOperationCompleted Is Nothing) Then
                Me.StatisticsByPostcodeOperationCompleted = AddressOf Me.OnStatisticsByPostcodeOperationCompleted
            End If
            ' Sends the four values in the background and returns immediately.
            Me.InvokeAsync("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByPostcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises StatisticsByPostcodeCompleted for each finished StatisticsByPostcodeAsync call.
        ''' </summary>
        Private Sub OnStatisticsByPostcodeOperationCompleted(ByVal arg As Object)
            ' Stops here when no handler has been attached.
            If (Not (Me.StatisticsByPostcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancel flag and token through, so handlers can tell a
                ' failure from a StatisticsResults reply.
                RaiseEvent StatisticsByPostcodeCompleted(Me, New StatisticsByPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
