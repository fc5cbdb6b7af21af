' Wraps a remote SOAP web service that fetches addresses, measures distances and finds nearest
' locations, with each remote operation exposed as methods on this proxy object. Each operation is
' offered in up to three calling styles: a blocking call built on Invoke, a Begin/End pair built
' on BeginInvoke and EndInvoke, and an event-based Async call built on InvokeAsync that reports
' back through a Completed event. Each Async operation relies on two per-instance fields: a
' completion delegate that is created on first use and then cached, and the hidden backing field
' of its Completed event. A Begin call must be matched by the End method for the same operation,
' given the returned IAsyncResult. An Async call's event needs a subscriber by the time the
' response arrives, or the outcome is lost.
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
        Public Function BeginFetchAddress_DataSet(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name tells the protocol which SOAP mapping to apply. The array must
            ' list the six arguments in the service's declared order, because the wrapped document
            ' style maps them to request elements by position. The call returns at once, and the
            ' reply is only collected by passing the returned IAsyncResult to
            ' EndFetchAddress_DataSet.
            Return Me.BeginInvoke("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFetchAddress_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits for the reply if it has not yet arrived. Any transport failure or
            ' SOAP fault from the call is thrown here rather than from the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the return value deserialized from the response body. The cast expects
            ' a DataSet and fails at run time if the reply produced anything else.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FetchAddress_DataSetAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state. Completion args for calls made through this
            ' overload then carry Nothing, so one handler serving several outstanding calls cannot
            ' tell these apart.
            Me.FetchAddress_DataSetAsync(Id, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FetchAddress_DataSetAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is built on the first Async call and kept in the field, so
            ' later calls reuse that one instance instead of creating a new one each time.
            If (Me.FetchAddress_DataSetOperationCompleted Is Nothing) Then
                Me.FetchAddress_DataSetOperationCompleted = AddressOf Me.OnFetchAddress_DataSetOperationCompleted
            End If
            ' InvokeAsync starts the request and returns immediately. When the request finishes,
            ' the protocol calls the cached delegate through the synchronization context captured
            ' here, so a call started on a UI thread reports back on that thread. userState is
            ' passed through unchanged to the completion args.
            Me.InvokeAsync("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddress_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object to fit the callback shape InvokeAsync uses. It runs once for each finished
        ''' FetchAddress_DataSet Async call and turns the untyped outcome into the typed Completed
        ''' event.
        ''' </summary>
        Private Sub OnFetchAddress_DataSetOperationCompleted(ByVal arg As Object)
            ' FetchAddress_DataSetCompletedEvent is the hidden delegate field Visual Basic
            ' generates for the FetchAddress_DataSetCompleted event. When it is Nothing, no
            ' handler is attached and the outcome, including any error, is discarded without
            ' notice.
            If (Not (Me.FetchAddress_DataSetCompletedEvent) Is Nothing) Then
                ' The protocol supplies an InvokeCompletedEventArgs holding the raw results array,
                ' the exception if the call failed, the cancellation flag and the caller's state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four parts are copied into the operation-specific args type, which handlers
                ' of this event receive with this proxy as the sender.
                RaiseEvent FetchAddress_DataSetCompleted(Me, New FetchAddress_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FastAddress_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastAddress_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocking form: Invoke serializes the seven arguments in this order into a wrapped
            ' document request and waits for the reply. It throws on a SOAP fault or transport
            ' error instead of returning. Postcode and Building are not checked locally before
            ' sending.
            Dim results() As Object = Me.Invoke("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' The first element of the results array is the returned DataSet. This cast is the
            ' only local check on the shape of the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFastAddress_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same argument list in the same order as FastAddress_DataSet, so the
            ' request is identical; only the wait is moved to EndFastAddress_DataSet. asyncState
            ' comes back as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFastAddress_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the FastAddress_DataSet reply if it is still pending, then throws any
            ' failure recorded for that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Extracts the result the same way as the blocking form: element 0, cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FastAddress_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState, so completion args from this overload carry no
            ' identifying state.
            Me.FastAddress_DataSetAsync(Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FastAddress_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Each operation has its own cached delegate field. The first Async call of
            ' FastAddress_DataSet creates only this one and leaves the other operations' fields
            ' untouched.
            If (Me.FastAddress_DataSetOperationCompleted Is Nothing) Then
                Me.FastAddress_DataSetOperationCompleted = AddressOf Me.OnFastAddress_DataSetOperationCompleted
            End If
            ' This untyped array must match the blocking method's parameter order. Swapping two
            ' entries gives no compile-time error; it would send values under the wrong element
            ' names or fail during serialization.
            Me.InvokeAsync("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FastAddress_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion relay for FastAddress_DataSet. It is called through the synchronization
        ''' context captured when the Async call started.
        ''' </summary>
        Private Sub OnFastAddress_DataSetOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply or error is dropped. Attaching a handler after the
            ' call has completed does not recover it.
            If (Not (Me.FastAddress_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the untyped callback argument to the protocol's completion args so its
                ' four parts can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because this relay runs on the captured context, handlers of
                ' FastAddress_DataSetCompleted run there as well.
                RaiseEvent FastAddress_DataSetCompleted(Me, New FastAddress_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Distance", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Distance(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As Double
            ' Origin and Destination are plain strings sent with the three account arguments. The
            ' service's numeric answer comes back as the single return value.
            Dim results() As Object = Me.Invoke("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId})
            ' CType on an Object uses Visual Basic's run-time conversion, which here unboxes the
            ' deserialized number into a Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginDistance(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Distance. It sends the five arguments in the same order as the
            ' blocking call, and callback is invoked once the reply is available.
            Return Me.BeginInvoke("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDistance(ByVal asyncResult As System.IAsyncResult) As Double
            ' Waits if needed, then throws any failure from the matching BeginDistance call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to Double in the same way as the blocking Distance method.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DistanceAsync(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state, so the completion args carry no caller
            ' state.
            Me.DistanceAsync(Origin, Destination, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DistanceAsync(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the Distance completion delegate once per proxy instance and reuses it for
            ' later DistanceAsync calls.
            If (Me.DistanceOperationCompleted Is Nothing) Then
                Me.DistanceOperationCompleted = AddressOf Me.OnDistanceOperationCompleted
            End If
            ' Starts the Distance request without blocking. userState reaches
            ' DistanceCompletedEventArgs unchanged, which lets a shared handler match replies to
            ' calls.
            Me.InvokeAsync("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId}, Me.DistanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that turns a finished DistanceAsync call into the DistanceCompleted event.
        ''' </summary>
        Private Sub OnDistanceOperationCompleted(ByVal arg As Object)
            ' DistanceCompletedEvent is the compiler-generated backing field of DistanceCompleted.
            ' Nothing means no handler, and the result is lost.
            If (Not (Me.DistanceCompletedEvent) Is Nothing) Then
                ' Casts the protocol's untyped callback argument so its results, error,
                ' cancellation flag and state can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps those four parts in DistanceCompletedEventArgs and raises the event with
                ' this proxy as the sender.
                RaiseEvent DistanceCompleted(Me, New DistanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestPostcode(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Both coordinate pairs and the datum go out on every call. Easting, Northing,
            ' Latitude and Longitude are value types, so any pair the caller does not fill in is
            ' still sent as zeros rather than left out. Datum, being an enum, is written by the
            ' XML serializer as its member name.
            Dim results() As Object = Me.Invoke("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to NearestResults, the structured result type that Nearest,
            ' StoredNearest and NearestRadial also return.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestPostcode(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eight arguments in the same order as NearestPostcode. The request is sent now,
            ' and the reply waits for EndNearestPostcode.
            Return Me.BeginInvoke("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestPostcode(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Waits for the NearestPostcode reply if needed, and throws any fault or transport
            ' error from that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to NearestResults, matching the blocking form.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestPostcodeAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.NearestPostcodeAsync(Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestPostcodeAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Builds the NearestPostcode completion delegate on the first Async call only.
            If (Me.NearestPostcodeOperationCompleted Is Nothing) Then
                Me.NearestPostcodeOperationCompleted = AddressOf Me.OnNearestPostcodeOperationCompleted
            End If
            ' Non-blocking start of NearestPostcode. The same coordinate and datum values as the
            ' blocking call are sent, with userState passed through to the completion args.
            Me.InvokeAsync("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, Me.NearestPostcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay from the protocol's completion callback to the NearestPostcodeCompleted event.
        ''' </summary>
        Private Sub OnNearestPostcodeOperationCompleted(ByVal arg As Object)
            ' Raises nothing when the hidden backing field NearestPostcodeCompletedEvent is
            ' Nothing, so an unobserved result or error disappears.
            If (Not (Me.NearestPostcodeCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation flag and user state on to
                ' NearestPostcodeCompletedEventArgs.
                RaiseEvent NearestPostcodeCompleted(Me, New NearestPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestPostcode_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Takes exactly the same eight arguments as NearestPostcode. Only the operation name
            ' differs, and it selects a DataSet reply instead of NearestResults.
            Dim results() As Object = Me.Invoke("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId})
            ' The reply's first element is cast to DataSet. A NearestResults-shaped reply would
            ' fail this cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestPostcode_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of NearestPostcode_DataSet. Its argument order must match the blocking
            ' method above.
            Return Me.BeginInvoke("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits if the reply is still pending and throws any failure recorded for this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same DataSet extraction as the blocking form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestPostcode_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.NearestPostcode_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestPostcode_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches this operation's completion delegate on first use, separately from the
            ' NearestPostcode delegate.
            If (Me.NearestPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.NearestPostcode_DataSetOperationCompleted = AddressOf Me.OnNearestPostcode_DataSetOperationCompleted
            End If
            ' Starts the DataSet variant without blocking. The argument array has to stay in step
            ' with NearestPostcode_DataSet's parameter order.
            Me.InvokeAsync("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, Me.NearestPostcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that turns a finished NearestPostcode_DataSetAsync call into its Completed event.
        ''' </summary>
        Private Sub OnNearestPostcode_DataSetOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field NearestPostcode_DataSetCompletedEvent; with no
            ' subscriber, the DataSet or error is discarded.
            If (Not (Me.NearestPostcode_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion parts and raises the event with this proxy as the
                ' sender.
                RaiseEvent NearestPostcode_DataSetCompleted(Me, New NearestPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Nearest", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Nearest(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Destinations is a String array, sent as a repeated list of elements inside the
            ' request. Units goes as its enum member name and Items as a plain integer. Origin and
            ' the destination strings are sent as given, with no local checking.
            Dim results() As Object = Me.Invoke("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId})
            ' Element 0 is the NearestResults built from the reply, the same type NearestPostcode
            ' returns.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearest(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Nearest. It sends the Destinations array reference and the other six
            ' arguments in the blocking call's order.
            Return Me.BeginInvoke("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearest(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Waits for the Nearest reply and throws any fault raised by it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to NearestResults.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.NearestAsync(Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the Nearest completion delegate once and reuses it for later NearestAsync
            ' calls.
            If (Me.NearestOperationCompleted Is Nothing) Then
                Me.NearestOperationCompleted = AddressOf Me.OnNearestOperationCompleted
            End If
            ' Starts Nearest without blocking. The Destinations array is placed in the request
            ' array as is.
            Me.InvokeAsync("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay from completion of NearestAsync to the NearestCompleted event.
        ''' </summary>
        Private Sub OnNearestOperationCompleted(ByVal arg As Object)
            ' NearestCompletedEvent is the generated backing field; when it is Nothing, the
            ' outcome is dropped.
            If (Not (Me.NearestCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results, error, cancellation and user state in NearestCompletedEventArgs.
                RaiseEvent NearestCompleted(Me, New NearestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Nearest_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Nearest_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Sends the same seven arguments as Nearest, but the operation name asks for the
            ' DataSet form of the reply.
            Dim results() As Object = Me.Invoke("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId})
            ' The cast to DataSet is the only local check on the reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearest_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Nearest_DataSet, with the argument order unchanged from the blocking
            ' call.
            Return Me.BeginInvoke("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearest_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits if needed and throws any failure from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Extracts element 0 as a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Nearest_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.Nearest_DataSetAsync(Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Nearest_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the Nearest_DataSet completion delegate on its first use.
            If (Me.Nearest_DataSetOperationCompleted Is Nothing) Then
                Me.Nearest_DataSetOperationCompleted = AddressOf Me.OnNearest_DataSetOperationCompleted
            End If
            ' Non-blocking start of Nearest_DataSet; userState is passed through unchanged.
            Me.InvokeAsync("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, Me.Nearest_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay to the Nearest_DataSetCompleted event.
        ''' </summary>
        Private Sub OnNearest_DataSetOperationCompleted(ByVal arg As Object)
            ' With no handler on Nearest_DataSetCompletedEvent, the reply or error goes
            ' unobserved.
            If (Not (Me.Nearest_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four completion parts and raises the event.
                RaiseEvent Nearest_DataSetCompleted(Me, New Nearest_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearest", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearest(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Unlike Nearest, no destination list is sent: the request carries only Origin, Units
            ' and Items plus the three account arguments, in that order.
            Dim results() As Object = Me.Invoke("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to NearestResults, the same result type as Nearest.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearest(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of StoredNearest, with the same six-argument order as the blocking call.
            Return Me.BeginInvoke("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearest(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Waits for the StoredNearest reply and throws any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to NearestResults.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearestAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.StoredNearestAsync(Origin, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearestAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Builds the StoredNearest completion delegate only on the first Async call.
            If (Me.StoredNearestOperationCompleted Is Nothing) Then
                Me.StoredNearestOperationCompleted = AddressOf Me.OnStoredNearestOperationCompleted
            End If
            ' Starts StoredNearest without blocking, sending the same six values as the blocking
            ' form.
            Me.InvokeAsync("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay to the StoredNearestCompleted event.
        ''' </summary>
        Private Sub OnStoredNearestOperationCompleted(ByVal arg As Object)
            ' Checks the hidden StoredNearestCompletedEvent field; with no subscriber, nothing is
            ' reported.
            If (Not (Me.StoredNearestCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in StoredNearestCompletedEventArgs and raises the event with
                ' this proxy as the sender.
                RaiseEvent StoredNearestCompleted(Me, New StoredNearestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearest_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearest_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same six arguments as StoredNearest; the operation name selects the DataSet form of
            ' the reply.
            Dim results() As Object = Me.Invoke("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId})
            ' Element 0 cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearest_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of StoredNearest_DataSet.
            Return Me.BeginInvoke("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearest_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits if needed and throws any recorded failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same DataSet extraction as the blocking form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearest_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.StoredNearest_DataSetAsync(Origin, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearest_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches this operation's completion delegate on first use.
            If (Me.StoredNearest_DataSetOperationCompleted Is Nothing) Then
                Me.StoredNearest_DataSetOperationCompleted = AddressOf Me.OnStoredNearest_DataSetOperationCompleted
            End If
            ' Non-blocking start of StoredNearest_DataSet; userState is carried to the completion
            ' args.
            Me.InvokeAsync("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearest_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay to the StoredNearest_DataSetCompleted event.
        ''' </summary>
        Private Sub OnStoredNearest_DataSetOperationCompleted(ByVal arg As Object)
            ' No subscriber on the backing field means the DataSet or error is dropped.
            If (Not (Me.StoredNearest_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and state, then raises the event.
                RaiseEvent StoredNearest_DataSetCompleted(Me, New StoredNearest_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestRadial", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestRadial(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Radius comes between Units and Items, and the array keeps exactly that order.
            ' Placing Radius after Items would silently swap the two integers in the request,
            ' because both are Integer and the array is untyped.
            Dim results() As Object = Me.Invoke("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to NearestResults, as for the other nearest-location operations.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestRadial(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of NearestRadial; the eight-element array follows the same order, with
            ' Radius before Items.
            Return Me.BeginInvoke("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestRadial(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Waits for the NearestRadial reply and throws any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to NearestResults.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestRadialAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.NearestRadialAsync(Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestRadialAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the NearestRadial completion delegate once per proxy instance.
            If (Me.NearestRadialOperationCompleted Is Nothing) Then
                Me.NearestRadialOperationCompleted = AddressOf Me.OnNearestRadialOperationCompleted
            End If
            ' Starts NearestRadial without blocking, keeping Radius before Items as in the
            ' blocking call.
            Me.InvokeAsync("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestRadialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay to the NearestRadialCompleted event.
        ''' </summary>
        Private Sub OnNearestRadialOperationCompleted(ByVal arg As Object)
            ' NearestRadialCompletedEvent being Nothing means no handler is attached, and the
            ' outcome is lost.
            If (Not (Me.NearestRadialCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four completion parts in NearestRadialCompletedEventArgs.
                RaiseEvent NearestRadialCompleted(Me, New NearestRadialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestRadial_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestRadial_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same eight arguments as NearestRadial, in the same order; the operation name selects
            ' a DataSet reply.
            Dim results() As Object = Me.Invoke("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' Element 0 cast to DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestRadial_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of NearestRadial_DataSet, with Radius still ahead of Items.
            Return Me.BeginInvoke("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestRadial_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits if needed and throws any failure from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same DataSet extraction as the blocking form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestRadial_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with Nothing as the user state.
            Me.NearestRadial_DataSetAsync(Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestRadial_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the NearestRadial_DataSet completion delegate on first use.
            If (Me.NearestRadial_DataSetOperationCompleted Is Nothing) Then
                Me.NearestRadial_DataSetOperationCompleted = AddressOf Me.OnNearestRadial_DataSetOperationCompleted
            End If
            ' Non-blocking start of NearestRadial_DataSet; the array order must match the blocking
            ' method.
            Me.InvokeAsync("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestRadial_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that turns a finished NearestRadial_DataSetAsync call into its Completed event.
        ''' </summary>
        Private Sub OnNearestRadial_DataSetOperationCompleted(ByVal arg As Object)
            ' With no subscriber on NearestRadial_DataSetCompletedEvent, the reply or error is
            ' discarded.
            If (Not (Me.NearestRadial_DataSetCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the protocol's completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user state, and raises the event
                ' with this proxy as the sender.
                RaiseEvent NearestRadial_DataSetCompleted(Me, New NearestRadial_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
