' Client-side SOAP proxy calls for a remote address, distance and nearest-location lookup service.
' Each remote operation is exposed three ways: a blocking call through Invoke, a Begin/End pair
' built on BeginInvoke and EndInvoke, and an event-based ...Async method that reports back through
' a ...Completed event. Every variant packs its arguments into an Object array in the order of the
' service operation's parameters, and reads element 0 of the reply array as the typed result. The
' event-based variants keep one callback field per operation, filled on first use and reused by
' later calls on the same instance. A Begin call must be finished by its matching End call with
' the IAsyncResult it returned.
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
            ' Starts the FetchAddress_DataSet request without blocking. The six arguments are
            ' boxed in declaration order because the SOAP serializer matches them to the
            ' operation's parameters by position, so reordering them would send values under the
            ' wrong element names. callback and asyncState are not part of the request; they go to
            ' BeginInvoke separately and asyncState comes back on the returned IAsyncResult.
            Return Me.BeginInvoke("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFetchAddress_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke blocks until the request begun by BeginFetchAddress_DataSet finishes and
            ' rethrows any transport error or SOAP fault from that call, so failures surface here
            ' rather than in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply array holds the return value at index 0, followed by any out parameters.
            ' This operation has none, so only element 0 is read and cast back to a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FetchAddress_DataSetAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Convenience overload that forwards with a Nothing userState. Calls made this way
            ' carry no token for a FetchAddress_DataSetCompleted handler to match replies to
            ' requests.
            Me.FetchAddress_DataSetAsync(Id, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FetchAddress_DataSetAsync(ByVal Id As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The completion delegate is created on first use and cached in the field, so repeated
            ' calls on this instance reuse one delegate instead of allocating a new one each time.
            If (Me.FetchAddress_DataSetOperationCompleted Is Nothing) Then
                Me.FetchAddress_DataSetOperationCompleted = AddressOf Me.OnFetchAddress_DataSetOperationCompleted
            End If
            ' InvokeAsync queues the request and returns at once. On completion the framework
            ' calls the cached delegate with an InvokeCompletedEventArgs, posted through the
            ' synchronization context captured when the call was made, so a UI caller gets the
            ' event on its own thread.
            Me.InvokeAsync("FetchAddress_DataSet", New Object() {Id, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FetchAddress_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the public FetchAddress_DataSetCompleted event,
        ''' wrapping the raw results, error, cancellation flag and user state in the operation's own
        ''' event arguments.
        ''' </summary>
        Private Sub OnFetchAddress_DataSetOperationCompleted(ByVal arg As Object)
            ' FetchAddress_DataSetCompletedEvent is the hidden backing field that Visual Basic
            ' creates for the event. It is Nothing when no handler is attached, and then the cast
            ' and allocation below are skipped.
            If (Not (Me.FetchAddress_DataSetCompletedEvent) Is Nothing) Then
                ' The framework hands the callback a plain Object, so this cast recovers the
                ' InvokeCompletedEventArgs that carries the reply array and any error.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on together with the results, so a failed or
                ' cancelled call reaches the handler as data instead of as an exception thrown on
                ' this callback.
                RaiseEvent FetchAddress_DataSetCompleted(Me, New FetchAddress_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/FastAddress_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastAddress_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocking call. Invoke finds this method's SoapDocumentMethod attribute by the name
            ' passed and writes the seven arguments as literal child elements inside one wrapper
            ' element. It then posts the request with the attribute's action and waits for the
            ' reply, and a SOAP fault is thrown from here as an exception.
            Dim results() As Object = Me.Invoke("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId})
            ' Element 0 is the operation's return value. The cast raises an InvalidCastException
            ' if the reply deserialises to anything other than a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFastAddress_DataSet(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same request. The argument array must match the one built
            ' in FastAddress_DataSet element for element, because both are serialised against the
            ' same operation description.
            Return Me.BeginInvoke("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFastAddress_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the request started by BeginFastAddress_DataSet and rethrows any error
            ' from it. The IAsyncResult passed in must be the one that call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwraps the DataSet at index 0 of the reply, the same way as the synchronous
            ' variant.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FastAddress_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with no user state. To run several FastAddress_DataSet requests at once and
            ' tell their replies apart, use the overload that takes userState and give each call a
            ' distinct object.
            Me.FastAddress_DataSetAsync(Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FastAddress_DataSetAsync(ByVal Postcode As String, ByVal Building As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Each operation has its own completion field, which keeps FastAddress_DataSet replies
            ' separate from other operations' handlers. This field is wired on the first call
            ' only.
            If (Me.FastAddress_DataSetOperationCompleted Is Nothing) Then
                Me.FastAddress_DataSetOperationCompleted = AddressOf Me.OnFastAddress_DataSetOperationCompleted
            End If
            ' Starts the request and returns immediately. The DataSet reaches the caller only
            ' through FastAddress_DataSetCompleted, not through a return value.
            Me.InvokeAsync("FastAddress_DataSet", New Object() {Postcode, Building, Language, ContentType, AccountCode, LicenseKey, MachineId}, Me.FastAddress_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous FastAddress_DataSet request ends, whether it succeeded,
        ''' failed or was cancelled, and turns the framework's generic arguments into this
        ''' operation's typed event arguments.
        ''' </summary>
        Private Sub OnFastAddress_DataSetOperationCompleted(ByVal arg As Object)
            ' With no subscriber there is nothing to notify, so no event arguments are built.
            If (Not (Me.FastAddress_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FastAddress_DataSetCompleted(Me, New FastAddress_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Distance", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Distance(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As Double
            ' Invoke sends Origin and Destination first and the three credential strings after
            ' them. The reply carries a single number rather than a DataSet or result object.
            Dim results() As Object = Me.Invoke("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId})
            ' Under Option Strict Off, CType from Object to Double uses Visual Basic's runtime
            ' conversion, so a Nothing element converts to 0 instead of raising an exception.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginDistance(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as Distance, so the serialised request is identical. Only the
            ' waiting moves to EndDistance.
            Return Me.BeginInvoke("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDistance(ByVal asyncResult As System.IAsyncResult) As Double
            ' Blocks until the Distance reply has arrived and rethrows any fault raised by the
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to Double the same way Distance does, including the 0 result for
            ' a Nothing element.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DistanceAsync(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Overload without userState. DistanceCompleted handlers then receive Nothing as
            ' UserState.
            Me.DistanceAsync(Origin, Destination, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DistanceAsync(ByVal Origin As String, ByVal Destination As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The first asynchronous Distance call on this instance stores the handler delegate,
            ' and later calls find the field set and reuse it.
            If (Me.DistanceOperationCompleted Is Nothing) Then
                Me.DistanceOperationCompleted = AddressOf Me.OnDistanceOperationCompleted
            End If
            ' The five arguments are boxed in the order the service expects. The Double result
            ' arrives later through DistanceCompleted.
            Me.InvokeAsync("Distance", New Object() {Origin, Destination, AccountCode, LicenseKey, MachineId}, Me.DistanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for Distance. It wraps the framework's InvokeCompletedEventArgs in
        ''' DistanceCompletedEventArgs and raises DistanceCompleted.
        ''' </summary>
        Private Sub OnDistanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DistanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DistanceCompleted(Me, New DistanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestPostcode(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Easting and Northing are boxed as Integer and Latitude and Longitude as Double, all
            ' sent together with Datum. The proxy does no checking of its own, so all four
            ' coordinate values go into the request whichever of them the caller actually set, and
            ' unset ones are sent as 0.
            Dim results() As Object = Me.Invoke("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId})
            ' The reply's first element has already been deserialised into a NearestResults
            ' object, and the cast only restores its static type.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestPostcode(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of NearestPostcode with the same eight-element argument array.
            Return Me.BeginInvoke("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestPostcode(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' EndInvoke rethrows any failure from the NearestPostcode request before a result is
            ' read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to NearestResults, as in the blocking call.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestPostcodeAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passes Nothing as userState to the full overload.
            Me.NearestPostcodeAsync(Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestPostcodeAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Set once per instance and reused for every later asynchronous NearestPostcode call.
            If (Me.NearestPostcodeOperationCompleted Is Nothing) Then
                Me.NearestPostcodeOperationCompleted = AddressOf Me.OnNearestPostcodeOperationCompleted
            End If
            ' Queues the request. Its NearestResults reply is delivered only through
            ' NearestPostcodeCompleted.
            Me.InvokeAsync("NearestPostcode", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, Me.NearestPostcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's completion notice for NearestPostcode into the typed
        ''' NearestPostcodeCompleted event.
        ''' </summary>
        Private Sub OnNearestPostcodeOperationCompleted(ByVal arg As Object)
            ' Skips the work when NearestPostcodeCompleted has no subscribers, because the event's
            ' backing field is Nothing in that case.
            If (Not (Me.NearestPostcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestPostcodeCompleted(Me, New NearestPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestPostcode_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same request shape as NearestPostcode. The operation name selects the
            ' DataSet-returning form, so element 0 of the reply is a DataSet rather than
            ' NearestResults.
            Dim results() As Object = Me.Invoke("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestPostcode_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same eight arguments, in the same order as
            ' NearestPostcode_DataSet.
            Return Me.BeginInvoke("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the NearestPostcode_DataSet reply and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestPostcode_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.NearestPostcode_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestPostcode_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for this operation, separate from the one
            ' used by NearestPostcode.
            If (Me.NearestPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.NearestPostcode_DataSetOperationCompleted = AddressOf Me.OnNearestPostcode_DataSetOperationCompleted
            End If
            ' Returns at once. The DataSet arrives through NearestPostcode_DataSetCompleted.
            Me.InvokeAsync("NearestPostcode_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, AccountCode, LicenseKey, MachineId}, Me.NearestPostcode_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for NearestPostcode_DataSet, raised only when a handler is attached.
        ''' </summary>
        Private Sub OnNearestPostcode_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestPostcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestPostcode_DataSetCompleted(Me, New NearestPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Nearest", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Nearest(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Destinations is passed as a single String array element, which the serializer writes
            ' as a repeated list inside one parameter element. Units and Items follow it in that
            ' order.
            Dim results() As Object = Me.Invoke("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId})
            ' The reply's element 0 is cast to NearestResults, the same result type that
            ' NearestPostcode returns.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearest(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Nearest. The Destinations array goes into the request as a single
            ' element, just as in the blocking call.
            Return Me.BeginInvoke("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearest(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Blocks for the Nearest reply and rethrows any fault from that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the full overload with a Nothing userState.
            Me.NearestAsync(Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Per-instance, lazily created completion delegate for Nearest.
            If (Me.NearestOperationCompleted Is Nothing) Then
                Me.NearestOperationCompleted = AddressOf Me.OnNearestOperationCompleted
            End If
            ' Queues the request with the same seven arguments as Nearest. The result comes back
            ' through NearestCompleted.
            Me.InvokeAsync("Nearest", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the framework's results, error, cancellation flag and user state in
        ''' NearestCompletedEventArgs and raises NearestCompleted.
        ''' </summary>
        Private Sub OnNearestOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestCompleted(Me, New NearestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Nearest_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Nearest_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' DataSet form of Nearest, with an identical argument list and order. Element 0 of the
            ' reply is read as a DataSet.
            Dim results() As Object = Me.Invoke("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearest_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of Nearest_DataSet. callback and asyncState stay outside the request
            ' array.
            Return Me.BeginInvoke("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearest_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and unwraps the DataSet reply of Nearest_DataSet, rethrowing any error
            ' from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Nearest_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Nearest_DataSetAsync(Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Nearest_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Wires the Nearest_DataSet completion delegate on first use.
            If (Me.Nearest_DataSetOperationCompleted Is Nothing) Then
                Me.Nearest_DataSetOperationCompleted = AddressOf Me.OnNearest_DataSetOperationCompleted
            End If
            ' Starts Nearest_DataSet without blocking. The DataSet comes back only through
            ' Nearest_DataSetCompleted.
            Me.InvokeAsync("Nearest_DataSet", New Object() {Origin, Destinations, Units, Items, AccountCode, LicenseKey, MachineId}, Me.Nearest_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Nearest_DataSetCompleted with typed arguments once the asynchronous request ends.
        ''' </summary>
        Private Sub OnNearest_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Nearest_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Nearest_DataSetCompleted(Me, New Nearest_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearest", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearest(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' StoredNearest takes no destination list, only Origin, Units and Items plus the
            ' credentials, so its argument array has six elements rather than seven.
            Dim results() As Object = Me.Invoke("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearest(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same six-element array as StoredNearest.
            Return Me.BeginInvoke("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearest(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Blocks for the StoredNearest reply and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearestAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Overload that supplies Nothing as userState.
            Me.StoredNearestAsync(Origin, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearestAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The first asynchronous StoredNearest call on this instance stores the handler
            ' delegate for reuse.
            If (Me.StoredNearestOperationCompleted Is Nothing) Then
                Me.StoredNearestOperationCompleted = AddressOf Me.OnStoredNearestOperationCompleted
            End If
            ' Queues the request. The NearestResults reply is delivered through
            ' StoredNearestCompleted.
            Me.InvokeAsync("StoredNearest", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for StoredNearest. It does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnStoredNearestOperationCompleted(ByVal arg As Object)
            If (Not (Me.StoredNearestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StoredNearestCompleted(Me, New StoredNearestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StoredNearest_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StoredNearest_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same six arguments as StoredNearest. The operation name selects the DataSet form of
            ' the reply.
            Dim results() As Object = Me.Invoke("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginStoredNearest_DataSet(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of StoredNearest_DataSet with the same argument order.
            Return Me.BeginInvoke("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStoredNearest_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the StoredNearest_DataSet reply and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StoredNearest_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StoredNearest_DataSetAsync(Origin, Units, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StoredNearest_DataSetAsync(ByVal Origin As String, ByVal Units As enUnitType, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily wires the completion delegate for StoredNearest_DataSet.
            If (Me.StoredNearest_DataSetOperationCompleted Is Nothing) Then
                Me.StoredNearest_DataSetOperationCompleted = AddressOf Me.OnStoredNearest_DataSetOperationCompleted
            End If
            ' Returns at once. The DataSet reaches callers through StoredNearest_DataSetCompleted.
            Me.InvokeAsync("StoredNearest_DataSet", New Object() {Origin, Units, Items, AccountCode, LicenseKey, MachineId}, Me.StoredNearest_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises StoredNearest_DataSetCompleted with typed arguments built from the framework's
        ''' completion data.
        ''' </summary>
        Private Sub OnStoredNearest_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.StoredNearest_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StoredNearest_DataSetCompleted(Me, New StoredNearest_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestRadial", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestRadial(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Radius sits between Units and Items in the array, matching the operation's parameter
            ' order. Radius and Items are both Integer, so swapping them would still compile and
            ' serialise: a call with Radius 10 and Items 5 would then ask for radius 5 and 10
            ' items.
            Dim results() As Object = Me.Invoke("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The reply's element 0 is cast to NearestResults, as in the other nearest-location
            ' operations.
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestRadial(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same eight arguments, Radius still placed before Items.
            Return Me.BeginInvoke("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestRadial(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Blocks for the NearestRadial reply and rethrows any fault from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),NearestResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestRadialAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with a Nothing userState to the full overload.
            Me.NearestRadialAsync(Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestRadialAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Per-instance completion delegate for NearestRadial, created on the first
            ' asynchronous call.
            If (Me.NearestRadialOperationCompleted Is Nothing) Then
                Me.NearestRadialOperationCompleted = AddressOf Me.OnNearestRadialOperationCompleted
            End If
            ' Queues the request. Its NearestResults reply arrives through NearestRadialCompleted.
            Me.InvokeAsync("NearestRadial", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestRadialOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework's completion notice into the typed NearestRadialCompleted event when
        ''' a handler is attached.
        ''' </summary>
        Private Sub OnNearestRadialOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestRadialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestRadialCompleted(Me, New NearestRadialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestRadial_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestRadial_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same eight arguments as NearestRadial, in the same order. The operation name selects
            ' the DataSet form of the reply.
            Dim results() As Object = Me.Invoke("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginNearestRadial_DataSet(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of NearestRadial_DataSet. The argument order must stay in step with the
            ' blocking call.
            Return Me.BeginInvoke("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNearestRadial_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the NearestRadial_DataSet reply, rethrows any error from it, and then
            ' reads element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NearestRadial_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.NearestRadial_DataSetAsync(Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NearestRadial_DataSetAsync(ByVal Origin As String, ByVal Destinations() As String, ByVal Units As enUnitType, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily wires the completion delegate for NearestRadial_DataSet.
            If (Me.NearestRadial_DataSetOperationCompleted Is Nothing) Then
                Me.NearestRadial_DataSetOperationCompleted = AddressOf Me.OnNearestRadial_DataSetOperationCompleted
            End If
            ' Starts the request and returns immediately. The DataSet is delivered through
            ' NearestRadial_DataSetCompleted.
            Me.InvokeAsync("NearestRadial_DataSet", New Object() {Origin, Destinations, Units, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestRadial_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for NearestRadial_DataSet, raising its event only when someone has
        ''' subscribed.
        ''' </summary>
        Private Sub OnNearestRadial_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.NearestRadial_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestRadial_DataSetCompleted(Me, New NearestRadial_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
