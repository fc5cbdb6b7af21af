' Sends ten remote address-lookup operations as SOAP requests from one client object, and each
' operation can be reached four ways: a blocking call, a Begin/End pair, an event-based Async
' call, and a private completion handler that turns the framework's callback into a typed event.
' Every operation comes as a typed form and a _DataSet form, which send the same arguments but get
' back a System.Data.DataSet. Every route packs the parameters into an Object array in declaration
' order and hands it to the inherited SoapHttpClientProtocol machinery, which serializes the
' request and returns the reply as an array whose first element is the result. The Async routes
' keep one completion delegate per operation on the instance, created on the first asynchronous
' call and reused afterwards, and raise the matching Completed event only when a handler is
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
        
        ''' <summary>
        ''' The action string, the request and response namespaces, literal use and wrapped style
        ''' together fix the envelope: the body holds one element named after this method in the
        ''' PostcodeAnywhere2 namespace, with one child per parameter in declared order. Renaming
        ''' the method or a parameter therefore changes what is sent, because the base class builds
        ''' the message from this signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearestRadial", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearestRadial(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Invoke finds this operation's metadata by the name string, so the string must match
            ' the attributed method's name exactly, and the array must follow the parameter order:
            ' Origin at index 0, Units 1, Radius 2, Items 3, then AccountCode, LicenseKey and
            ' MachineId at 4 to 6. The call blocks until the reply arrives and throws if the
            ' server returns a SOAP fault or the HTTP request fails.
            Dim results() As Object = Me.Invoke("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The reply array holds the return value at index 0, followed by any ByRef values;
            ' this operation has none, so only index 0 is read. CType throws InvalidCastException
            ' if the deserialized object has another type and passes Nothing through unchanged.
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once; callback runs when the
        ''' reply arrives, and asyncState comes back through the IAsyncResult. The Begin method
        ''' carries no attribute because the name string selects the metadata of the synchronous
        ''' method above.
        ''' </summary>
        Public Function BeginStoredNearestRadial(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginStoredNearestRadial; it waits if the call is
        ''' still running and rethrows any failure from the request, so errors surface here rather
        ''' than in the Begin call.
        ''' </summary>
        Public Function EndStoredNearestRadial(ByVal asyncResult As System.IAsyncResult) As NearestResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, index 0 is the return value.
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Stateless convenience overload: it forwards Nothing as userState, so the completion
        ''' event reports Nothing in UserState and stateless calls of this operation cannot be told
        ''' apart by their event arguments.
        ''' </summary>
        Public Overloads Sub StoredNearestRadialAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StoredNearestRadialAsync(Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns nothing itself; the result arrives only through the StoredNearestRadialCompleted
        ''' event. userState is passed unchanged to the event arguments and is the token the base
        ''' class's CancelAsync uses to pick out this call.
        ''' </summary>
        Public Overloads Sub StoredNearestRadialAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and stored on the
            ' instance, so later calls reuse it instead of building a new delegate each time.
            If (Me.StoredNearestRadialOperationCompleted Is Nothing) Then
                Me.StoredNearestRadialOperationCompleted = AddressOf Me.OnStoredNearestRadialOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context when the call starts, so
            ' the completion delegate runs on that context, such as a UI thread, rather than on
            ' the thread that received the reply.
            Me.InvokeAsync("StoredNearestRadial", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestRadialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Target of the stored completion delegate: it receives the framework's completion object
        ''' for StoredNearestRadialAsync calls and reshapes it into the typed event.
        ''' </summary>
        Private Sub OnStoredNearestRadialOperationCompleted(ByVal arg As Object)
            ' StoredNearestRadialCompletedEvent is the hidden backing field Visual Basic creates
            ' for the StoredNearestRadialCompleted event; with no handler attached the outcome is
            ' dropped without casting or building event arguments.
            If (Not (Me.StoredNearestRadialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged; after a failure
                ' or cancellation the outcome is in Error or Cancelled rather than in Results, so
                ' handlers need to check those first.
                RaiseEvent StoredNearestRadialCompleted(Me, New StoredNearestRadialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same seven arguments as StoredNearestRadial but uses its own SOAP action and
        ''' wrapper element, so the server replies with a serialized DataSet instead of a
        ''' NearestResults object; both forms can be used on one client side by side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearestRadial_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearestRadial_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The array must stay in step with this method's own parameter list, seven values from
            ' Origin to MachineId, because the message is built from this signature, not from the
            ' typed form's.
            Dim results() As Object = Me.Invoke("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The DataSet's tables and columns come from the schema carried in the reply, not from
            ' any type declared in this class.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin/End pair for the DataSet form; a call begun here must be ended with
        ''' EndStoredNearestRadial_DataSet, since ending it with EndStoredNearestRadial would cast a
        ''' DataSet to NearestResults and fail.
        ''' </summary>
        Public Function BeginStoredNearestRadial_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and rethrows in the same way as the typed End method, but reads index 0 as a
        ''' DataSet.
        ''' </summary>
        Public Function EndStoredNearestRadial_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the overload below.
        ''' </summary>
        Public Overloads Sub StoredNearestRadial_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StoredNearestRadial_DataSetAsync(Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own completion delegate and event, separate from the typed form, so handlers on
        ''' StoredNearestRadialCompleted never see the outcome of this call.
        ''' </summary>
        Public Overloads Sub StoredNearestRadial_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Built once on the first call and then reused, as in the typed form.
            If (Me.StoredNearestRadial_DataSetOperationCompleted Is Nothing) Then
                Me.StoredNearestRadial_DataSetOperationCompleted = AddressOf Me.OnStoredNearestRadial_DataSetOperationCompleted
            End If
            ' The name string selects the StoredNearestRadial_DataSet metadata; if it no longer
            ' matched the attributed method's name the base class could not find the operation.
            Me.InvokeAsync("StoredNearestRadial_DataSet", New Object() {Origin, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestRadial_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnStoredNearestRadial_DataSetOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to StoredNearestRadial_DataSetCompleted.
            If (Not (Me.StoredNearestRadial_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reaches handlers inside Results, with Error, Cancelled and UserState
                ' forwarded as received.
                RaiseEvent StoredNearestRadial_DataSetCompleted(Me, New StoredNearestRadial_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each parameter is serialized by its declared type, so StartDate goes out as an XML
        ''' date-time value and EndDate as text exactly as the caller supplies it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Changes", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Changes(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As ChangesResults
            ' Five values: StartDate at index 0 and EndDate at 1, then AccountCode, LicenseKey and
            ' MachineId, the same three values that every operation in this class sends last.
            Dim results() As Object = Me.Invoke("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId})
            ' Index 0 of the reply is the ChangesResults value; any other type makes CType throw.
            Return CType(results(0),ChangesResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start with the same five arguments; keep the IAsyncResult, as EndChanges
        ''' needs it to collect the result.
        ''' </summary>
        Public Function BeginChanges(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the Changes call behind asyncResult finishes and rethrows its failure if it
        ''' had one.
        ''' </summary>
        Public Function EndChanges(ByVal asyncResult As System.IAsyncResult) As ChangesResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ChangesResults)
        End Function
        
        ''' <summary>
        ''' Overload without state; passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub ChangesAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ChangesAsync(StartDate, EndDate, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns; the outcome comes back only through ChangesCompleted.
        ''' </summary>
        Public Overloads Sub ChangesAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate and keeps it for later ChangesAsync calls.
            If (Me.ChangesOperationCompleted Is Nothing) Then
                Me.ChangesOperationCompleted = AddressOf Me.OnChangesOperationCompleted
            End If
            ' The argument order here must match the blocking Changes call, StartDate first and
            ' MachineId last.
            Me.InvokeAsync("Changes", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, Me.ChangesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called on the captured synchronization context when a ChangesAsync call finishes.
        ''' </summary>
        Private Sub OnChangesOperationCompleted(ByVal arg As Object)
            ' Does nothing while no handler is attached to ChangesCompleted.
            If (Not (Me.ChangesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the framework's outcome in ChangesCompletedEventArgs, keeping the caller's
                ' userState so handlers can match replies to requests.
                RaiseEvent ChangesCompleted(Me, New ChangesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of Changes: same five arguments, its own action and wrapper element, and a
        ''' DataSet in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Changes_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Changes_DataSet(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same layout as Changes: the two date arguments at indexes 0 and 1, credentials at 2
            ' to 4.
            Dim results() As Object = Me.Invoke("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId})
            ' Index 0 is read as a DataSet; a reply of another type makes CType throw.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' End this call with EndChanges_DataSet only; EndChanges would try to cast the DataSet to
        ''' ChangesResults.
        ''' </summary>
        Public Function BeginChanges_DataSet(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion and rethrows any request failure before the cast.
        ''' </summary>
        Public Function EndChanges_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub Changes_DataSetAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Changes_DataSetAsync(StartDate, EndDate, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through Changes_DataSetCompleted, which is separate from ChangesCompleted.
        ''' </summary>
        Public Overloads Sub Changes_DataSetAsync(ByVal StartDate As Date, ByVal EndDate As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Created on first use and then shared by every later Changes_DataSetAsync call on
            ' this instance.
            If (Me.Changes_DataSetOperationCompleted Is Nothing) Then
                Me.Changes_DataSetOperationCompleted = AddressOf Me.OnChanges_DataSetOperationCompleted
            End If
            ' The name string must match the attributed Changes_DataSet method so the right
            ' metadata is used.
            Me.InvokeAsync("Changes_DataSet", New Object() {StartDate, EndDate, AccountCode, LicenseKey, MachineId}, Me.Changes_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnChanges_DataSetOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event arguments are built.
            If (Not (Me.Changes_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the DataSet in Results along with Error, Cancelled and UserState
                ' unchanged.
                RaiseEvent Changes_DataSetCompleted(Me, New Changes_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends six separate address parts for one address; the result type is CleanseResults,
        ''' while the _DataSet form below returns a DataSet instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Cleanse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cleanse(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As CleanseResults
            ' Nine values: Postcode, Street, Organisation, Building, Town and Address at indexes 0
            ' to 5, credentials at 6 to 8. Every slot has to be filled in this order even when a
            ' part is unknown, because position alone maps each value to its parameter.
            Dim results() As Object = Me.Invoke("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId})
            ' Only index 0 is read, as the operation has no ByRef parameters.
            Return CType(results(0),CleanseResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start; callback and asyncState follow the nine address and credential
        ''' arguments.
        ''' </summary>
        Public Function BeginCleanse(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if needed, rethrows any failure, then casts index 0 to CleanseResults.
        ''' </summary>
        Public Function EndCleanse(ByVal asyncResult As System.IAsyncResult) As CleanseResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CleanseResults)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState, so CleanseCompleted receives no state from this route.
        ''' </summary>
        Public Overloads Sub CleanseAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.CleanseAsync(Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Result is delivered through CleanseCompleted; userState is what CancelAsync matches to
        ''' cancel this particular call.
        ''' </summary>
        Public Overloads Sub CleanseAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily created delegate, reused for every later CleanseAsync call on this instance.
            If (Me.CleanseOperationCompleted Is Nothing) Then
                Me.CleanseOperationCompleted = AddressOf Me.OnCleanseOperationCompleted
            End If
            ' Array layout must match the blocking Cleanse call exactly, since the same metadata
            ' is used to build the request.
            Me.InvokeAsync("Cleanse", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, Me.CleanseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync once a CleanseAsync call completes.
        ''' </summary>
        Private Sub OnCleanseOperationCompleted(ByVal arg As Object)
            ' Stops early when nothing listens to CleanseCompleted.
            If (Not (Me.CleanseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The framework's outcome becomes CleanseCompletedEventArgs with the four values
                ' unchanged.
                RaiseEvent CleanseCompleted(Me, New CleanseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same nine parameters as Cleanse under its own action name and returns the
        ''' cleansed data as a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Cleanse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cleanse_DataSet(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same nine-slot layout as Cleanse: address parts at 0 to 5, credentials at 6 to 8.
            Dim results() As Object = Me.Invoke("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId})
            ' The DataSet's shape is defined by the schema in the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Must be paired with EndCleanse_DataSet, not EndCleanse, or the cast to CleanseResults
        ''' fails.
        ''' </summary>
        Public Function BeginCleanse_DataSet(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request ends and rethrows any error before reading index 0.
        ''' </summary>
        Public Function EndCleanse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless form; passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub Cleanse_DataSetAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Cleanse_DataSetAsync(Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through Cleanse_DataSetCompleted only.
        ''' </summary>
        Public Overloads Sub Cleanse_DataSetAsync(ByVal Postcode As String, ByVal Street As String, ByVal Organisation As String, ByVal Building As String, ByVal Town As String, ByVal Address As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the delegate once and then reuses it for later calls.
            If (Me.Cleanse_DataSetOperationCompleted Is Nothing) Then
                Me.Cleanse_DataSetOperationCompleted = AddressOf Me.OnCleanse_DataSetOperationCompleted
            End If
            ' Name string and argument order both have to match the attributed Cleanse_DataSet
            ' method.
            Me.InvokeAsync("Cleanse_DataSet", New Object() {Postcode, Street, Organisation, Building, Town, Address, AccountCode, LicenseKey, MachineId}, Me.Cleanse_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnCleanse_DataSetOperationCompleted(ByVal arg As Object)
            ' Returns at once when no handler is attached.
            If (Not (Me.Cleanse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the DataSet and status values to handlers unchanged.
                RaiseEvent Cleanse_DataSetCompleted(Me, New Cleanse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends many addresses in one request; the string array travels as a single parameter and
        ''' the enums are written by their member names, so renaming an enLanguage or enContentType
        ''' member changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchCleanse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchCleanse(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' The whole Addresses array sits in slot 0 as one object and is not spread out: three
            ' addresses give a six-element Object array whose first element is the three-string
            ' array, followed by Language, ContentType and the credentials. An empty or Nothing
            ' array is sent as given, with no check here.
            Dim results() As Object = Me.Invoke("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' The batch reply is read from index 0 as one AddressResults value.
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking batch start; the array is referenced by the argument list, so changing its
        ''' contents before the request is serialized can change what is sent.
        ''' </summary>
        Public Function BeginBatchCleanse(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginBatchCleanse; it rethrows any failure from the
        ''' batch request.
        ''' </summary>
        Public Function EndBatchCleanse(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the overload below.
        ''' </summary>
        Public Overloads Sub BatchCleanseAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.BatchCleanseAsync(Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The batch outcome comes back only through BatchCleanseCompleted; userState tells
        ''' concurrent batches apart.
        ''' </summary>
        Public Overloads Sub BatchCleanseAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Delegate built on the first BatchCleanseAsync call and kept for later ones.
            If (Me.BatchCleanseOperationCompleted Is Nothing) Then
                Me.BatchCleanseOperationCompleted = AddressOf Me.OnBatchCleanseOperationCompleted
            End If
            ' Same six-slot layout as the blocking BatchCleanse, array first.
            Me.InvokeAsync("BatchCleanse", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchCleanseOperationCompleted, userState)
        End Sub
        
        Private Sub OnBatchCleanseOperationCompleted(ByVal arg As Object)
            ' Skips the event when nothing is subscribed.
            If (Not (Me.BatchCleanseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the batch outcome in BatchCleanseCompletedEventArgs without changing any
                ' value.
                RaiseEvent BatchCleanseCompleted(Me, New BatchCleanseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Batch cleanse whose reply is a DataSet; the arguments are the same as BatchCleanse, but
        ''' the action and wrapper element differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchCleanse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchCleanse_DataSet(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Addresses again goes into slot 0 as one object, followed by the two enums and the
            ' credentials.
            Dim results() As Object = Me.Invoke("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Index 0 is read as a DataSet; a reply of another type makes CType throw.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Pair with EndBatchCleanse_DataSet only; EndBatchCleanse would cast the DataSet to
        ''' AddressResults and fail.
        ''' </summary>
        Public Function BeginBatchCleanse_DataSet(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the batch to finish and rethrows its failure if there was one.
        ''' </summary>
        Public Function EndBatchCleanse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload; userState becomes Nothing.
        ''' </summary>
        Public Overloads Sub BatchCleanse_DataSetAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.BatchCleanse_DataSetAsync(Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through BatchCleanse_DataSetCompleted, which is separate from the typed batch
        ''' event.
        ''' </summary>
        Public Overloads Sub BatchCleanse_DataSetAsync(ByVal Addresses() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily created once per instance.
            If (Me.BatchCleanse_DataSetOperationCompleted Is Nothing) Then
                Me.BatchCleanse_DataSetOperationCompleted = AddressOf Me.OnBatchCleanse_DataSetOperationCompleted
            End If
            ' The name must match the attributed BatchCleanse_DataSet method for the metadata
            ' lookup to succeed.
            Me.InvokeAsync("BatchCleanse_DataSet", New Object() {Addresses, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchCleanse_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnBatchCleanse_DataSetOperationCompleted(ByVal arg As Object)
            ' Does nothing without a subscriber.
            If (Not (Me.BatchCleanse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the DataSet and status fields through as received.
                RaiseEvent BatchCleanse_DataSetCompleted(Me, New BatchCleanse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an array of IDs instead of address text, with the same language and content-type
        ''' enums and credentials as BatchCleanse, and returns the same AddressResults type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchFetch", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchFetch(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As AddressResults
            ' IDs occupies slot 0 as a single array object; Language and ContentType follow at 1
            ' and 2, then the credentials at 3 to 5.
            Dim results() As Object = Me.Invoke("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Reads the single return value at index 0 as AddressResults.
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the fetch; keep the IAsyncResult for EndBatchFetch.
        ''' </summary>
        Public Function BeginBatchFetch(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the fetch to finish and rethrows any failure from it.
        ''' </summary>
        Public Function EndBatchFetch(ByVal asyncResult As System.IAsyncResult) As AddressResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AddressResults)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub BatchFetchAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.BatchFetchAsync(IDs, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Outcome arrives through BatchFetchCompleted; userState identifies this fetch for
        ''' CancelAsync and for handlers.
        ''' </summary>
        Public Overloads Sub BatchFetchAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Delegate built on first use and reused by later BatchFetchAsync calls.
            If (Me.BatchFetchOperationCompleted Is Nothing) Then
                Me.BatchFetchOperationCompleted = AddressOf Me.OnBatchFetchOperationCompleted
            End If
            ' Must keep the same argument order as the blocking BatchFetch.
            Me.InvokeAsync("BatchFetch", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchFetchOperationCompleted, userState)
        End Sub
        
        Private Sub OnBatchFetchOperationCompleted(ByVal arg As Object)
            ' Returns without work when BatchFetchCompleted has no handler.
            If (Not (Me.BatchFetchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion values unchanged in BatchFetchCompletedEventArgs.
                RaiseEvent BatchFetchCompleted(Me, New BatchFetchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of BatchFetch with identical arguments and its own action and wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/BatchFetch_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BatchFetch_DataSet(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Six slots again, with the IDs array as one object at index 0.
            Dim results() As Object = Me.Invoke("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' The DataSet layout is defined by the schema in the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Must be ended with EndBatchFetch_DataSet; the typed End method would cast the DataSet to
        ''' AddressResults and fail.
        ''' </summary>
        Public Function BeginBatchFetch_DataSet(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the request ends and rethrows any failure.
        ''' </summary>
        Public Function EndBatchFetch_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Stateless overload passing Nothing as userState.
        ''' </summary>
        Public Overloads Sub BatchFetch_DataSetAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.BatchFetch_DataSetAsync(IDs, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reports through BatchFetch_DataSetCompleted only, so typed-fetch handlers do not fire
        ''' for it.
        ''' </summary>
        Public Overloads Sub BatchFetch_DataSetAsync(ByVal IDs() As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Created once and then reused for later calls on this instance.
            If (Me.BatchFetch_DataSetOperationCompleted Is Nothing) Then
                Me.BatchFetch_DataSetOperationCompleted = AddressOf Me.OnBatchFetch_DataSetOperationCompleted
            End If
            ' The name string has to match the attributed BatchFetch_DataSet method.
            Me.InvokeAsync("BatchFetch_DataSet", New Object() {IDs, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.BatchFetch_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnBatchFetch_DataSetOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing is subscribed.
            If (Not (Me.BatchFetch_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the DataSet and status values on unchanged.
                RaiseEvent BatchFetch_DataSetCompleted(Me, New BatchFetch_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a postcode and the three credentials and returns a StatisticsResults value;
        ''' unlike the other operations here it has no _DataSet form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' Four values: Postcode at index 0, credentials at 1 to 3.
            Dim results() As Object = Me.Invoke("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            ' Index 0 cast to StatisticsResults; a reply of another type makes CType throw.
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start; the returned IAsyncResult goes to EndStatisticsByPostcode.
        ''' </summary>
        Public Function BeginStatisticsByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion and rethrows any failure from the request.
        ''' </summary>
        Public Function EndStatisticsByPostcode(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub StatisticsByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByPostcodeAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Outcome arrives only through StatisticsByPostcodeCompleted.
        ''' </summary>
        Public Overloads Sub StatisticsByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Delegate created on the first call and kept for later ones.
            If (Me.StatisticsByPostcodeOperationCompleted Is Nothing) Then
                Me.StatisticsByPostcodeOperationCompleted = AddressOf Me.OnStatisticsByPostcodeOperationCompleted
            End If
            ' Same four-slot order as the blocking StatisticsByPostcode call.
            Me.InvokeAsync("StatisticsByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByPostcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnStatisticsByPostcodeOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached.
            If (Not (Me.StatisticsByPostcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in StatisticsByPostcodeCompletedEventArgs with Results, Error,
                ' Cancelled and UserState unchanged.
                RaiseEvent StatisticsByPostcodeCompleted(Me, New StatisticsByPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
