' Wraps a postcode lookup SOAP service so that callers can run each operation (Browse, ByArea,
' ByPostcode) in one of three ways: a blocking call, a Begin/End pair, or an event-based Async
' call. Every operation also has a _DataSet twin that returns an untyped System.Data.DataSet
' instead of InterimResults. Each variant packs its arguments into an Object array in declared
' order and passes it to the base protocol's Invoke, BeginInvoke or InvokeAsync. It then takes
' element 0 of the returned array as the result. The Async variants keep one cached callback
' delegate per operation, and that callback raises the matching Completed event only when a
' handler is attached.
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
        ''' Each completion event is backed by a hidden field that Visual Basic names after the
        ''' event plus "Event". The On...OperationCompleted callbacks test that field before raising
        ''' the event, so firing with no subscriber does no work.
        ''' </summary>
        Public Event NearestOutcodesCompleted As NearestOutcodesCompletedEventHandler
        
        Public Event NearestOutcodes_DataSetCompleted As NearestOutcodes_DataSetCompletedEventHandler
        
        Public Event NearestSectorsCompleted As NearestSectorsCompletedEventHandler
        
        Public Event NearestSectors_DataSetCompleted As NearestSectors_DataSetCompletedEventHandler
        
        Public Event ByPoBoxCompleted As ByPoBoxCompletedEventHandler
        
        Public Event ByPoBox_DataSetCompleted As ByPoBox_DataSetCompletedEventHandler
        
        Public Event GeocodePostcodeCompleted As GeocodePostcodeCompletedEventHandler
        
        Public Event GeocodePostcode_DataSetCompleted As GeocodePostcode_DataSetCompletedEventHandler
        
        Public Event GeocodeAddressIdCompleted As GeocodeAddressIdCompletedEventHandler
        
        Public Event GeocodeAddressId_DataSetCompleted As GeocodeAddressId_DataSetCompletedEventHandler
        
        Public Event GeocodeAddressCompleted As GeocodeAddressCompletedEventHandler
        
        Public Event GeocodeAddress_DataSetCompleted As GeocodeAddress_DataSetCompletedEventHandler
        
        ''' <summary>
        ''' The first argument is the SOAPAction header value. The namespaces and the
        ''' Literal/Wrapped settings make the request body a single element named after the
        ''' operation, with one child element per parameter in signature order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Browse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Browse(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The base class uses the string "Browse" to find this method's SOAP attributes and
            ' parameter list by reflection. Renaming the method without changing the string breaks
            ' the call, and the array must list values in the same order as the parameters.
            Dim results() As Object = Me.Invoke("Browse", New Object() {AccountCode, LicenseKey, MachineId})
            ' Index 0 holds the operation's return value. CType passes Nothing through unchanged
            ' but throws if the deserialized object is some other type.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The caller gets an IAsyncResult and must later
        ''' pass it to EndBrowse to obtain the result or any fault.
        ''' </summary>
        Public Function BeginBrowse(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Browse", New Object() {AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndBrowse(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' EndInvoke blocks until the request finishes if it has not already. Any SOAP fault or
            ' transport error from the call is thrown here, not in BeginBrowse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        Public Overloads Sub BrowseAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passing Nothing as userState means the call cannot be singled out later by
            ' CancelAsync, which looks calls up by their userState.
            Me.BrowseAsync(AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub BrowseAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The callback delegate is created on first use and reused, so repeated calls do not
            ' allocate a new delegate each time.
            If (Me.BrowseOperationCompleted Is Nothing) Then
                Me.BrowseOperationCompleted = AddressOf Me.OnBrowseOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request completes, the callback is posted
            ' through the caller's synchronization context, so on a UI thread the Completed event
            ' runs on that thread.
            Me.InvokeAsync("Browse", New Object() {AccountCode, LicenseKey, MachineId}, Me.BrowseOperationCompleted, userState)
        End Sub
        
        Private Sub OnBrowseOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached to BrowseCompleted. The
            ' completed request's result is then simply dropped.
            If (Not (Me.BrowseCompletedEvent) Is Nothing) Then
                ' The base protocol always hands this callback an InvokeCompletedEventArgs, so the
                ' cast matches what InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array, error, cancellation flag and userState are forwarded
                ' unchanged. A failed call therefore still raises the event, with Error set
                ' instead of an exception being thrown.
                RaiseEvent BrowseCompleted(Me, New BrowseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as Browse but a separate SOAP action whose response is deserialized
        ''' as a DataSet, whose tables and columns come from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Browse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Browse_DataSet(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The operation name string is matched against this method's own name,
            ' "Browse_DataSet", not "Browse".
            Dim results() As Object = Me.Invoke("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginBrowse_DataSet(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndBrowse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A result that is not a DataSet makes CType throw here, after the request has already
            ' completed.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub Browse_DataSetAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Defaults userState to Nothing, the same as the BrowseAsync short overload.
            Me.Browse_DataSetAsync(AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub Browse_DataSetAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.Browse_DataSetOperationCompleted Is Nothing) Then
                ' Uses its own cached delegate, separate from the Browse one, so each operation
                ' raises only its own event.
                Me.Browse_DataSetOperationCompleted = AddressOf Me.OnBrowse_DataSetOperationCompleted
            End If
            Me.InvokeAsync("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId}, Me.Browse_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnBrowse_DataSetOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of Browse_DataSetCompleted, not the one of BrowseCompleted.
            If (Not (Me.Browse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the same Results array, and the DataSet is its element
                ' 0.
                RaiseEvent Browse_DataSetCompleted(Me, New Browse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ByArea sends Area as the first wrapped element, ahead of the three account values that
        ''' every operation here shares.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByArea", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByArea(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The array order Area, AccountCode, LicenseKey, MachineId must stay aligned with the
            ' method signature, because the values are serialized by position.
            Dim results() As Object = Me.Invoke("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),InterimResults)
        End Function
        
        Public Function BeginByArea(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState values are not part of the SOAP body. They are handed
            ' back through the IAsyncResult when the call completes.
            Return Me.BeginInvoke("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndByArea(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Passing an IAsyncResult obtained from a different Begin method fails, because the
            ' result array is tied to the call that produced it.
            Return CType(results(0),InterimResults)
        End Function
        
        Public Overloads Sub ByAreaAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the full overload, so both overloads share one code path for creating
            ' the delegate.
            Me.ByAreaAsync(Area, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub ByAreaAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate check and assignment are not locked. Starting the first two calls at
            ' once from different threads could each create a delegate, though both point to the
            ' same handler.
            If (Me.ByAreaOperationCompleted Is Nothing) Then
                Me.ByAreaOperationCompleted = AddressOf Me.OnByAreaOperationCompleted
            End If
            Me.InvokeAsync("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId}, Me.ByAreaOperationCompleted, userState)
        End Sub
        
        Private Sub OnByAreaOperationCompleted(ByVal arg As Object)
            ' If no one subscribed to ByAreaCompleted, the outcome of the call, including any
            ' error, is never seen.
            If (Not (Me.ByAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByAreaCompleted(Me, New ByAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of ByArea with an identical argument list, under its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByArea_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByArea_DataSet(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Four values go into the request body. For example, Area, AccountCode, LicenseKey and
            ' MachineId become four child elements of a ByArea_DataSet element.
            Dim results() As Object = Me.Invoke("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginByArea_DataSet(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same pairing rule as BeginByArea: finish with EndByArea_DataSet, passing this
            ' returned IAsyncResult.
            Return Me.BeginInvoke("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndByArea_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Faults raised by the service surface here as exceptions when the call is ended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ByArea_DataSetAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' The call cannot be targeted by CancelAsync, because userState is Nothing.
            Me.ByArea_DataSetAsync(Area, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub ByArea_DataSetAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the completion delegate for ByArea_DataSet only, on the first asynchronous
            ' call.
            If (Me.ByArea_DataSetOperationCompleted Is Nothing) Then
                Me.ByArea_DataSetOperationCompleted = AddressOf Me.OnByArea_DataSetOperationCompleted
            End If
            Me.InvokeAsync("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId}, Me.ByArea_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnByArea_DataSetOperationCompleted(ByVal arg As Object)
            ' The event is raised only when ByArea_DataSetCompleted has a handler, as in the other
            ' completion callbacks.
            If (Not (Me.ByArea_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was cancelled through CancelAsync with its
                ' userState. In that case the result array is not meaningful.
                RaiseEvent ByArea_DataSetCompleted(Me, New ByArea_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by postcode. The Postcode string is sent as the first wrapped element, without
        ''' any formatting applied by this code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The "ByPostcode" string must stay equal to the method name for the base class to
            ' find the SOAP metadata.
            Dim results() As Object = Me.Invoke("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),InterimResults)
        End Function
        
        Public Function BeginByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The request runs in the background until EndByPostcode collects
            ' it.
            Return Me.BeginInvoke("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndByPostcode(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' An error from the service is thrown at this point, inside EndByPostcode, rather than
            ' being returned as a value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        Public Overloads Sub ByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' The short overload exists so callers that never cancel need not supply a userState.
            Me.ByPostcodeAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub ByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The lazily created delegate lives for the life of this client instance.
            If (Me.ByPostcodeOperationCompleted Is Nothing) Then
                Me.ByPostcodeOperationCompleted = AddressOf Me.OnByPostcodeOperationCompleted
            End If
            Me.InvokeAsync("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnByPostcodeOperationCompleted(ByVal arg As Object)
            ' With no handler on ByPostcodeCompleted, the completion is ignored.
            If (Not (Me.ByPostcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the untyped result array, and the InterimResults
                ' value sits at index 0.
                RaiseEvent ByPostcodeCompleted(Me, New ByPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet twin of ByPostcode, under the SOAP action
        ''' "PostcodeAnywhere2/ByPostcode_DataSet".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Uses the same argument order as ByPostcode, and the name string matches this
            ' method's name.
            Dim results() As Object = Me.Invoke("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair this call with EndByPostcode_DataSet, passing the IAsyncResult it returns.
            Return Me.BeginInvoke("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndByPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the request finishes, then throws any fault from the service or returns
            ' element 0 as a DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the full overload with userState set to Nothing.
            Me.ByPostcode_DataSetAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        Public Overloads Sub ByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Caches the callback delegate the first time this operation runs asynchronously, as
            ' the other operations do.
            If (Me.ByPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.ByPostcode_DataSetOperationCompleted = AddressOf Me.OnByPostcode_DataSetOperationCompleted
            End If
            ' Once the request completes, the cached delegate is invoked with an
            ' InvokeCompletedEventArgs on the caller's synchronization context.
            Me.InvokeAsync("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.ByPostcode_DataSetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
