' Client calls for the area-statistics and nearest-outcode/sector operations of a SOAP web
' service, added to the LookupUK partial class on top of SoapHttpClientProtocol. Operations come
' in three call styles that all end up in the base class. A blocking call goes through Invoke, a
' Begin/End pair through BeginInvoke and EndInvoke, and event-based Async overloads through
' InvokeAsync, whose completion runs a cached private callback that raises the matching Completed
' event. Every style packs its arguments into an Object array in signature order and reads the
' single return value from index zero of the results array. Typed-result operations have a
' _DataSet twin that takes the same inputs and returns a System.Data.DataSet. The cached callback
' delegates and the Completed events are per-instance state shared by all Async calls of the same
' operation.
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
        ''' The attribute binds this method to its SOAP action string and request/response
        ''' namespace. Literal use with Wrapped style means XmlSerializer writes the four arguments
        ''' as child elements of one wrapper element named after the operation, so renaming a
        ''' parameter changes the XML element name the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Invoke looks this method up by the name string to read its attribute and parameter
            ' metadata, so the string must match the method name exactly. Values are paired with
            ' parameters by position, so the array order must follow the signature. The call
            ' blocks until the response arrives, and a SOAP fault surfaces here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            ' The results array holds the return value at index 0, followed by any ByRef values;
            ' with none declared it has one element. If the response carries no result element,
            ' results(0) is Nothing and CType passes Nothing through, so the caller gets Nothing
            ' rather than an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking and returns at once. The callback, if given,
        ''' runs on whatever thread completes the request, not on the caller's thread, and
        ''' asyncState comes back as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginStatisticsByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginStatisticsByPostcode_DataSet. If the request is still
        ''' running, EndInvoke blocks until it finishes, and any transport error or SOAP fault from
        ''' the call is thrown here rather than inside the callback.
        ''' </summary>
        Public Function EndStatisticsByPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke is not tied to an operation name. A handle from BeginStatisticsByOutcode
            ' would yield a StatisticsResults at index 0, and this cast to DataSet would then
            ' throw InvalidCastException, so each End method must be paired with its own Begin.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState. The base class tracks pending Async calls by userState,
        ''' so a second call started with the same state while the first is pending is rejected with
        ''' an exception; use the userState overload to run several at once.
        ''' </summary>
        Public Overloads Sub StatisticsByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByPostcode_DataSetAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub StatisticsByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in an instance field, so
            ' later calls reuse one delegate instead of allocating a new one each time; any thread
            ' racing here assigns an equivalent delegate.
            If (Me.StatisticsByPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByPostcode_DataSetOperationCompleted = AddressOf Me.OnStatisticsByPostcode_DataSetOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and posts the completion
            ' delegate back to it, so a call started on a UI thread raises its Completed event on
            ' that thread. userState is also the key CancelAsync uses to find this call.
            Me.InvokeAsync("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByPostcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs posted by InvokeAsync and turns it into the
        ''' operation-specific event arguments; it runs on success, failure and cancellation alike,
        ''' with Error and Cancelled telling them apart.
        ''' </summary>
        Private Sub OnStatisticsByPostcode_DataSetOperationCompleted(ByVal arg As Object)
            ' StatisticsByPostcode_DataSetCompletedEvent is the hidden backing delegate VB creates
            ' for the event. Testing it first skips building the argument object when nobody has
            ' subscribed; RaiseEvent would do nothing anyway, so the check only saves an
            ' allocation.
            If (Not (Me.StatisticsByPostcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over, not just element 0, and Error, Cancelled
                ' and UserState are passed through, so a handler sees the same userState it gave
                ' to StatisticsByPostcode_DataSetAsync.
                RaiseEvent StatisticsByPostcode_DataSetCompleted(Me, New StatisticsByPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding pattern as the DataSet form, but XmlSerializer maps the response into a
        ''' StatisticsResults object. The XML must fit the shape that type declares, and elements it
        ''' does not map are skipped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByOutcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' Across the Statistics operations only the first slot changes (postcode, outcode,
            ' sector or street key); AccountCode, LicenseKey and MachineId fill positions 1 to 3
            ' in every one of them.
            Dim results() As Object = Me.Invoke("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            ' The cast is to StatisticsResults because the serializer builds the return value from
            ' this method's declared type; an empty result element gives Nothing here, not an
            ' empty object.
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Uses the same operation-name string as the blocking call, because BeginInvoke also
        ''' resolves serialization metadata from the StatisticsByOutcode method, not from this Begin
        ''' method.
        ''' </summary>
        Public Function BeginStatisticsByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws here if the call failed. Calling it twice on one handle, or on a handle from
        ''' another client instance, is not supported by the base class.
        ''' </summary>
        Public Function EndStatisticsByOutcode(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' With userState Nothing, overlapping calls cannot be told apart in
        ''' StatisticsByOutcodeCompleted, and only one may be pending at a time.
        ''' </summary>
        Public Overloads Sub StatisticsByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByOutcodeAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fits the event-based pattern: subscribe to StatisticsByOutcodeCompleted before calling,
        ''' because the event is raised only for handlers attached when the completion runs.
        ''' </summary>
        Public Overloads Sub StatisticsByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' StatisticsByOutcodeOperationCompleted is separate from the DataSet variant's
            ' delegate, so each operation raises only its own Completed event.
            If (Me.StatisticsByOutcodeOperationCompleted Is Nothing) Then
                Me.StatisticsByOutcodeOperationCompleted = AddressOf Me.OnStatisticsByOutcodeOperationCompleted
            End If
            ' Returns immediately; exceptions from the request are not thrown here but delivered
            ' through the event arguments' Error property.
            Me.InvokeAsync("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByOutcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when StatisticsByOutcodeAsync was called, so a handler on a
        ''' UI thread can touch controls directly.
        ''' </summary>
        Private Sub OnStatisticsByOutcodeOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completed call's results are discarded silently; no
            ' exception is raised even if the request failed.
            If (Not (Me.StatisticsByOutcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' StatisticsByOutcodeCompletedEventArgs is built from the raw Results array, so
                ' its typed accessor decides which element to read and how to cast it.
                RaiseEvent StatisticsByOutcodeCompleted(Me, New StatisticsByOutcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet built from the response XML instead of a StatisticsResults, for
        ''' callers that bind results directly to data controls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByOutcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same argument order as StatisticsByOutcode; only the operation name differs, and it
            ' selects both the SOAP action and the return-type metadata.
            Dim results() As Object = Me.Invoke("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The callback receives the same IAsyncResult that this method returns, so either can be
        ''' passed to EndStatisticsByOutcode_DataSet.
        ''' </summary>
        Public Function BeginStatisticsByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calling this from inside the Begin callback does not block, because the request has
        ''' already completed by then.
        ''' </summary>
        Public Function EndStatisticsByOutcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Delegates to the five-argument overload so all the delegate setup lives in one place.
        ''' </summary>
        Public Overloads Sub StatisticsByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByOutcode_DataSetAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation keeps its own cached completion delegate, so
        ''' StatisticsByOutcode_DataSetAsync and StatisticsByOutcodeAsync can both be pending with
        ''' distinct events raised.
        ''' </summary>
        Public Overloads Sub StatisticsByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.StatisticsByOutcode_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByOutcode_DataSetOperationCompleted = AddressOf Me.OnStatisticsByOutcode_DataSetOperationCompleted
            End If
            ' If StatisticsByOutcode_DataSetCompleted has no handler when the call completes, the
            ' DataSet is still downloaded and deserialized, then dropped.
            Me.InvokeAsync("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByOutcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Casts arg straight to InvokeCompletedEventArgs; that is the type InvokeAsync posts to
        ''' the completion delegate.
        ''' </summary>
        Private Sub OnStatisticsByOutcode_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatisticsByOutcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True only when CancelAsync was called with this call's userState
                ' before the response arrived.
                RaiseEvent StatisticsByOutcode_DataSetCompleted(Me, New StatisticsByOutcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sector is sent as a plain string with no format check on this side; any validation of
        ''' the value happens on the server, and a rejected value comes back as a SOAP fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsBySector", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsBySector(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' An empty Sector string is still serialized as an empty element, whereas Nothing
            ' makes XmlSerializer omit the element, so the server can see the two differently.
            Dim results() As Object = Me.Invoke("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Opens the HTTP request at once; several Begin calls on one instance can be pending
        ''' together, unlike the Async overloads called with the same userState.
        ''' </summary>
        Public Function BeginStatisticsBySector(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Given a handle from BeginStatisticsBySector, returns the StatisticsResults for that call
        ''' only, whatever Sector later calls have used.
        ''' </summary>
        Public Function EndStatisticsBySector(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Nothing becomes the userState; handlers of StatisticsBySectorCompleted then see
        ''' UserState as Nothing.
        ''' </summary>
        Public Overloads Sub StatisticsBySectorAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsBySectorAsync(Sector, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing the sector value as userState is one way to tell concurrent completions apart,
        ''' provided no two pending calls share it.
        ''' </summary>
        Public Overloads Sub StatisticsBySectorAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.StatisticsBySectorOperationCompleted Is Nothing) Then
                Me.StatisticsBySectorOperationCompleted = AddressOf Me.OnStatisticsBySectorOperationCompleted
            End If
            ' The array is built fresh for each call, so changing caller variables after this
            ' returns does not alter the request already queued.
            Me.InvokeAsync("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId}, Me.StatisticsBySectorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Kept Private because it is reachable only through the cached
        ''' StatisticsBySectorOperationCompleted delegate.
        ''' </summary>
        Private Sub OnStatisticsBySectorOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatisticsBySectorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If Error is set, the Results array may be Nothing, so a handler should read
                ' Error before touching the result.
                RaiseEvent StatisticsBySectorCompleted(Me, New StatisticsBySectorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet twin of StatisticsBySector; same inputs, different wire response and return
        ''' type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsBySector_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsBySector_DataSet(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocking call; avoid it on a UI thread, since the thread waits for the full network
            ' round trip.
            Dim results() As Object = Me.Invoke("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' asyncState is available to the callback as IAsyncResult.AsyncState, a place to carry the
        ''' sector the call was for.
        ''' </summary>
        Public Function BeginStatisticsBySector_DataSet(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows a SOAP fault from the server as SoapException at this point.
        ''' </summary>
        Public Function EndStatisticsBySector_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Equivalent to passing Nothing as userState to the next overload.
        ''' </summary>
        Public Overloads Sub StatisticsBySector_DataSetAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsBySector_DataSetAsync(Sector, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Must not be called again with the same userState until the first call's
        ''' StatisticsBySector_DataSetCompleted has fired.
        ''' </summary>
        Public Overloads Sub StatisticsBySector_DataSetAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.StatisticsBySector_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsBySector_DataSetOperationCompleted = AddressOf Me.OnStatisticsBySector_DataSetOperationCompleted
            End If
            ' Completion is posted through the captured synchronization context; in a console
            ' program with none, the event is raised on a thread-pool thread.
            Me.InvokeAsync("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId}, Me.StatisticsBySector_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers success, error and cancellation through one event; there is no separate failure
        ''' event.
        ''' </summary>
        Private Sub OnStatisticsBySector_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatisticsBySector_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet sits inside the Results array; the event-args class reads it from
                ' there.
                RaiseEvent StatisticsBySector_DataSetCompleted(Me, New StatisticsBySector_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StreetKey is the lookup value for this statistics operation and travels as a string like
        ''' the other keys; its format is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByStreetKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' Argument order matches the signature, with the key first and the three account
            ' values after it.
            Dim results() As Object = Me.Invoke("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Returns Nothing rather than throwing when the response holds no result body.
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Starts the request and returns an IAsyncResult whose IsCompleted can be polled instead
        ''' of supplying a callback.
        ''' </summary>
        Public Function BeginStatisticsByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the request is unfinished, EndInvoke waits on AsyncWaitHandle until it is done.
        ''' </summary>
        Public Function EndStatisticsByStreetKey(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),StatisticsResults)
        End Function
        
        ''' <summary>
        ''' Short form that forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub StatisticsByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByStreetKeyAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup as the other Async overloads, using the
        ''' StreetKey-specific field and handler.
        ''' </summary>
        Public Overloads Sub StatisticsByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.StatisticsByStreetKeyOperationCompleted Is Nothing) Then
                Me.StatisticsByStreetKeyOperationCompleted = AddressOf Me.OnStatisticsByStreetKeyOperationCompleted
            End If
            ' The operation name must match StatisticsByStreetKey exactly, or the base class
            ' cannot find the method metadata and the call fails.
            Me.InvokeAsync("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.StatisticsByStreetKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the generic completion arguments to StatisticsByStreetKeyCompletedEventArgs.
        ''' </summary>
        Private Sub OnStatisticsByStreetKeyOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatisticsByStreetKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this client instance, so one handler can serve several clients and
                ' still tell them apart.
                RaiseEvent StatisticsByStreetKeyCompleted(Me, New StatisticsByStreetKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the street-key statistics as a DataSet; the table layout is whatever the
        ''' response XML describes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByStreetKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same four values in the same order as StatisticsByStreetKey.
            Dim results() As Object = Me.Invoke("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Returns without waiting; the callback may run before this method has returned to its
        ''' caller.
        ''' </summary>
        Public Function BeginStatisticsByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The cast succeeds only when the call behind the handle was
        ''' StatisticsByStreetKey_DataSet.
        ''' </summary>
        Public Function EndStatisticsByStreetKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing so callers that run one call at a time need not supply a state.
        ''' </summary>
        Public Overloads Sub StatisticsByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByStreetKey_DataSetAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on first use, then reuses it for every later call on
        ''' this instance.
        ''' </summary>
        Public Overloads Sub StatisticsByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.StatisticsByStreetKey_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByStreetKey_DataSetOperationCompleted = AddressOf Me.OnStatisticsByStreetKey_DataSetOperationCompleted
            End If
            ' Errors thrown while sending are also reported through the Completed event's Error
            ' rather than thrown from this line.
            Me.InvokeAsync("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.StatisticsByStreetKey_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed Async call of this operation.
        ''' </summary>
        Private Sub OnStatisticsByStreetKey_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.StatisticsByStreetKey_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Cancelled before using the result, since a cancelled call
                ' has no usable data.
                RaiseEvent StatisticsByStreetKey_DataSetCompleted(Me, New StatisticsByStreetKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Searches around one location. Both grid coordinates (Easting, Northing as Integer) and
        ''' geographic ones (Latitude, Longitude as Double) are parameters, and XmlSerializer writes
        ''' Datum as the enDatum member name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestOutcodes", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestOutcodes(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Integers, doubles and the enum are boxed into the Object array. Value types cannot
            ' be Nothing, so every coordinate is always sent: a caller who leaves Easting and
            ' Northing at 0 still transmits 0 for both.
            Dim results() As Object = Me.Invoke("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The return type is NearestResults rather than StatisticsResults, and the cast
            ' follows the declared return type.
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Takes the same ten values plus callback and asyncState, in the same order as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginNearestOutcodes(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginNearestOutcodes; a handle from BeginNearestSectors also holds a
        ''' NearestResults, so that mismatch would not throw and would return sector data instead.
        ''' </summary>
        Public Function EndNearestOutcodes(ByVal asyncResult As System.IAsyncResult) As NearestResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Forwards all ten arguments unchanged and passes Nothing for userState.
        ''' </summary>
        Public Overloads Sub NearestOutcodesAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.NearestOutcodesAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Eleven parameters; userState comes last and is not sent to the server, since it is kept
        ''' only on this side to identify the call.
        ''' </summary>
        Public Overloads Sub NearestOutcodesAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.NearestOutcodesOperationCompleted Is Nothing) Then
                Me.NearestOutcodesOperationCompleted = AddressOf Me.OnNearestOutcodesOperationCompleted
            End If
            ' The ten-element array order must stay aligned with the signature, because a swap of
            ' Radius and Items would still pass type checks on Integer values.
            Me.InvokeAsync("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOutcodesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises NearestOutcodesCompleted only, never the DataSet variant's event.
        ''' </summary>
        Private Sub OnNearestOutcodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestOutcodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results through whole; NearestOutcodesCompletedEventArgs decides how to
                ' read the NearestResults from it.
                RaiseEvent NearestOutcodesCompleted(Me, New NearestOutcodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet twin of NearestOutcodes with the same ten inputs in the same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestOutcodes_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestOutcodes_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocking; the boxed coordinate values are serialized in array order under the
            ' wrapper element for this operation.
            Dim results() As Object = Me.Invoke("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same start-and-return behaviour as BeginNearestOutcodes, with a different operation name
        ''' and return metadata.
        ''' </summary>
        Public Function BeginNearestOutcodes_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts to DataSet; a handle from BeginNearestOutcodes would give NearestResults here and
        ''' throw InvalidCastException.
        ''' </summary>
        Public Function EndNearestOutcodes_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Short form forwarding Nothing as userState.
        ''' </summary>
        Public Overloads Sub NearestOutcodes_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.NearestOutcodes_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only one call with a given userState may be pending at once; pass distinct states to
        ''' search several locations in parallel.
        ''' </summary>
        Public Overloads Sub NearestOutcodes_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.NearestOutcodes_DataSetOperationCompleted Is Nothing) Then
                Me.NearestOutcodes_DataSetOperationCompleted = AddressOf Me.OnNearestOutcodes_DataSetOperationCompleted
            End If
            ' Uses the NearestOutcodes_DataSet delegate, kept apart from the NearestOutcodes
            ' delegate.
            Me.InvokeAsync("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOutcodes_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the posted InvokeCompletedEventArgs into
        ''' NearestOutcodes_DataSetCompletedEventArgs.
        ''' </summary>
        Private Sub OnNearestOutcodes_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestOutcodes_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must read Error first, since Results may be Nothing on failure.
                RaiseEvent NearestOutcodes_DataSetCompleted(Me, New NearestOutcodes_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as NearestOutcodes but a different operation name, so the server runs its
        ''' sector search; the result type is also NearestResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestSectors", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestSectors(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Argument order is identical to NearestOutcodes, so the two calls can share one set
            ' of prepared values.
            Dim results() As Object = Me.Invoke("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Starts the sector search without blocking.
        ''' </summary>
        Public Function BeginNearestSectors(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A NearestOutcodes handle would also cast cleanly to NearestResults here, so matching
        ''' Begin and End must be kept by the caller.
        ''' </summary>
        Public Function EndNearestSectors(ByVal asyncResult As System.IAsyncResult) As NearestResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),NearestResults)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub NearestSectorsAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.NearestSectorsAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up NearestSectorsOperationCompleted on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub NearestSectorsAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.NearestSectorsOperationCompleted Is Nothing) Then
                Me.NearestSectorsOperationCompleted = AddressOf Me.OnNearestSectorsOperationCompleted
            End If
            ' Completion is posted back to the synchronization context captured when this call is
            ' made.
            Me.InvokeAsync("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestSectorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises NearestSectorsCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnNearestSectorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestSectorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args are built from the unchanged Results, Error, Cancelled and
                ' UserState values.
                RaiseEvent NearestSectorsCompleted(Me, New NearestSectorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet twin of NearestSectors; the response is read into a DataSet instead of
        ''' NearestResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestSectors_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestSectors_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same ten values in the same order as NearestSectors.
            Dim results() As Object = Me.Invoke("NearestSectors_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The callback's IAsyncResult must go to EndNearestSectors_DataSet to get the DataSet.
        ''' </summary>
        Public Function BeginNearestSectors_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NearestSectors_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the call and otherwise returns results(0) cast to DataSet.
        ''' </summary>
        Public Function EndNearestSectors_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Short form of the event-based call for this operation.
        ''' </summary>
        Public Overloads Sub NearestSectors_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState, so only one such call may be pending at a time on this
            ' instance.
            Me.NearestSectors_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
    End Class
    
End Namespace
