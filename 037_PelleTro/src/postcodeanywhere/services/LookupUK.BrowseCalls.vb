' Turns six remote operations of a UK address-lookup SOAP service (Browse, ByArea and ByPostcode,
' each with an InterimResults form and a DataSet form) into typed methods on a
' SoapHttpClientProtocol subclass. Every operation comes in the same call styles: a blocking call
' through Invoke, a Begin/End pair around an IAsyncResult, and an Async overload that goes through
' InvokeAsync to a private completion callback. The operation name string passed to the base class
' must match the method carrying the SoapDocumentMethod attribute, because that attribute tells
' the serializer how to build the request. The only state the instance keeps between calls is the
' lazily created callback delegates, reused by later Async calls.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace postcodeanywhere.services
    
    Partial Public Class LookupUK
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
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
        ''' Document/literal, wrapped style: the arguments go inside one element named after the
        ''' operation in the PostcodeAnywhere2 namespace, and each parameter name becomes a child
        ''' element name. Renaming a parameter therefore changes the request the service receives.
        ''' For example, ("A","K","M") is sent as Browse containing AccountCode A, LicenseKey K and
        ''' MachineId M.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Browse", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Browse(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Invoke blocks until the response arrives and returns the return value followed by
            ' any ByRef values; this call has no ByRef parameters, so the array holds one element.
            Dim results() As Object = Me.Invoke("Browse", New Object() {AccountCode, LicenseKey, MachineId})
            ' CType throws InvalidCastException if the deserialized element is not InterimResults,
            ' so the declared return type must match the service's response schema.
            Return CType(results(0), InterimResults)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the caller must later pass the returned
        ''' IAsyncResult to EndBrowse, whether from the callback or by waiting on its handle.
        ''' </summary>
        Public Function BeginBrowse(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Browse", New Object() {AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        Public Function EndBrowse(ByVal asyncResult As System.IAsyncResult) As InterimResults
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request, so errors surface here rather than in BeginBrowse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), InterimResults)
        End Function
        
        Public Overloads Sub BrowseAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Passing Nothing as userState means the completion can't be told apart by state or
            ' cancelled by a specific token.
            Me.BrowseAsync(AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the completion event; overlapping calls should each use a
        ''' distinct value so the base class can track them and CancelAsync can target one.
        ''' </summary>
        Public Overloads Sub BrowseAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created on first use and cached in the field, so later calls reuse
            ' one SendOrPostCallback instead of allocating a new one.
            If (Me.BrowseOperationCompleted Is Nothing) Then
                Me.BrowseOperationCompleted = AddressOf Me.OnBrowseOperationCompleted
            End If
            ' InvokeAsync records the synchronization context current at this point and posts the
            ' callback through it, so with a UI context the completion runs on the calling thread.
            Me.InvokeAsync("Browse", New Object() {AccountCode, LicenseKey, MachineId}, Me.BrowseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives an InvokeCompletedEventArgs boxed as Object, because a SendOrPostCallback takes
        ''' a single Object argument.
        ''' </summary>
        Private Sub OnBrowseOperationCompleted(ByVal arg As Object)
            ' BrowseCompletedEvent is the hidden backing delegate Visual Basic creates for the
            ' BrowseCompleted event; Nothing means no handler is attached, so the result is
            ' dropped without building event args.
            If (Not (Me.BrowseCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class always hands this callback
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a failed or
                ' cancelled call still raises the event with Error or Cancelled set rather than
                ' throwing here.
                RaiseEvent BrowseCompleted(Me, New BrowseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire layout as Browse, but the response is read as a serialized DataSet instead of
        ''' an InterimResults object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/Browse_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Browse_DataSet(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The operation name must equal "Browse_DataSet" exactly; a mismatch with this
            ' method's name leaves the base class unable to find the attribute.
            Dim results() As Object = Me.Invoke("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Pair with EndBrowse_DataSet; passing the IAsyncResult to an End method of another
        ''' operation casts the wrong result type.
        ''' </summary>
        Public Function BeginBrowse_DataSet(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet, or rethrows the error raised while the request ran.
        ''' </summary>
        Public Function EndBrowse_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Delegates to the overload below with no user state.
        ''' </summary>
        Public Overloads Sub Browse_DataSetAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.Browse_DataSetAsync(AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached Browse_DataSet callback field, which is separate from the Browse one
        ''' so each operation raises only its own event.
        ''' </summary>
        Public Overloads Sub Browse_DataSetAsync(ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.Browse_DataSetOperationCompleted Is Nothing) Then
                Me.Browse_DataSetOperationCompleted = AddressOf Me.OnBrowse_DataSetOperationCompleted
            End If
            Me.InvokeAsync("Browse_DataSet", New Object() {AccountCode, LicenseKey, MachineId}, Me.Browse_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Browse_DataSetCompleted only when a handler is attached; otherwise the finished
        ''' result is discarded.
        ''' </summary>
        Private Sub OnBrowse_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.Browse_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Browse_DataSetCompleted(Me, New Browse_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Area is serialized first, ahead of the three account parameters, matching the order of
        ''' the values passed to Invoke below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByArea", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByArea(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The object array order must follow the parameter order of ByArea, since the base
            ' class maps values to elements by position.
            Dim results() As Object = Me.Invoke("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin half of ByArea; finish it with EndByArea using the returned IAsyncResult.
        ''' </summary>
        Public Function BeginByArea(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the ByArea request finishes and casts the single result to InterimResults.
        ''' </summary>
        Public Function EndByArea(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), InterimResults)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts ByArea with no user state.
        ''' </summary>
        Public Overloads Sub ByAreaAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByAreaAsync(Area, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ByArea on a background request and reports the result through ByAreaCompleted.
        ''' </summary>
        Public Overloads Sub ByAreaAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByAreaOperationCompleted Is Nothing) Then
                Me.ByAreaOperationCompleted = AddressOf Me.OnByAreaOperationCompleted
            End If
            ' Area leads the argument array here too; swapping it with AccountCode would send each
            ' value under the other element name.
            Me.InvokeAsync("ByArea", New Object() {Area, AccountCode, LicenseKey, MachineId}, Me.ByAreaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ByAreaAsync, run through the context captured when the call started.
        ''' </summary>
        Private Sub OnByAreaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByAreaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByAreaCompleted(Me, New ByAreaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request as ByArea, returning the service's DataSet form of the results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByArea_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByArea_DataSet(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Only the first element is read; any extra elements in results are ignored.
            Dim results() As Object = Me.Invoke("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of ByArea_DataSet; complete it with EndByArea_DataSet.
        ''' </summary>
        Public Function BeginByArea_DataSet(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any request failure, otherwise returns the deserialized DataSet.
        ''' </summary>
        Public Function EndByArea_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ByArea_DataSet with no user state.
        ''' </summary>
        Public Overloads Sub ByArea_DataSetAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByArea_DataSetAsync(Area, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its own callback delegate on first use, then starts the request.
        ''' </summary>
        Public Overloads Sub ByArea_DataSetAsync(ByVal Area As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByArea_DataSetOperationCompleted Is Nothing) Then
                Me.ByArea_DataSetOperationCompleted = AddressOf Me.OnByArea_DataSetOperationCompleted
            End If
            Me.InvokeAsync("ByArea_DataSet", New Object() {Area, AccountCode, LicenseKey, MachineId}, Me.ByArea_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Checks the backing delegate of ByArea_DataSetCompleted before building args, so no
        ''' allocation happens when nobody is listening.
        ''' </summary>
        Private Sub OnByArea_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByArea_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByArea_DataSetCompleted(Me, New ByArea_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Postcode leads the argument list; the other three parameters are the account values
        ''' shared by every operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Wraps the four values in the order the wrapped request expects: Postcode,
            ' AccountCode, LicenseKey, MachineId.
            Dim results() As Object = Me.Invoke("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin half of ByPostcode; finish it with EndByPostcode.
        ''' </summary>
        Public Function BeginByPostcode(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes ByPostcode and returns the first result as InterimResults.
        ''' </summary>
        Public Function EndByPostcode(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), InterimResults)
        End Function
        
        ''' <summary>
        ''' Starts ByPostcode with no user state.
        ''' </summary>
        Public Overloads Sub ByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcodeAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ByPostcode in the background; the result arrives through ByPostcodeCompleted.
        ''' </summary>
        Public Overloads Sub ByPostcodeAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByPostcodeOperationCompleted Is Nothing) Then
                Me.ByPostcodeOperationCompleted = AddressOf Me.OnByPostcodeOperationCompleted
            End If
            Me.InvokeAsync("ByPostcode", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.ByPostcodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion to ByPostcodeCompleted handlers, if any are attached.
        ''' </summary>
        Private Sub OnByPostcodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.ByPostcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByPostcodeCompleted(Me, New ByPostcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of ByPostcode, with the same four parameters in the same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocks until the service answers; a SOAP fault surfaces as an exception from Invoke
            ' rather than as a return value.
            Dim results() As Object = Me.Invoke("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of ByPostcode_DataSet; complete it with EndByPostcode_DataSet.
        ''' </summary>
        Public Function BeginByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the request if needed and returns the DataSet result.
        ''' </summary>
        Public Function EndByPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ByPostcode_DataSet with no user state.
        ''' </summary>
        Public Overloads Sub ByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByPostcode_DataSetAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the ByPostcode_DataSet callback delegate on first use so later calls reuse it.
        ''' </summary>
        Public Overloads Sub ByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            If (Me.ByPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.ByPostcode_DataSetOperationCompleted = AddressOf Me.OnByPostcode_DataSetOperationCompleted
            End If
            ' The field passed here is the callback the base class invokes when this request
            ' finishes.
            Me.InvokeAsync("ByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.ByPostcode_DataSetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
