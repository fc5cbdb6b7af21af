' Client-side proxy calls for street, building, street-key and locality-key address lookups on a
' SOAP web service, most offered three ways: a blocking call, a Begin/End pair, and an event-based
' Async call. Every blocking call packs its arguments into an object array in parameter order,
' hands it to the base class Invoke, and casts element 0 of the returned array to the declared
' result type. Begin/End pairs use BeginInvoke and EndInvoke instead, so the caller holds the
' IAsyncResult and must call the matching End method to get the result or the fault. The Async
' overloads share per-operation callback fields that are filled on first use. Their completion
' handlers wrap the base class's InvokeCompletedEventArgs in operation-specific event args and
' raise the matching Completed event only when a handler is attached.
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
        ''' Starts the street lookup without blocking the caller. userState comes back unchanged in
        ''' the completed event args, so one handler can tell overlapping calls apart. The values in
        ''' the argument array are matched to SOAP parameters by position, so their order must
        ''' follow the operation's parameter list exactly.
        ''' </summary>
        Public Overloads Sub ByStreetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The callback field starts as Nothing and is filled only on the first call, so later
            ' calls reuse one delegate instead of allocating a new one each time.
            If (Me.ByStreetOperationCompleted Is Nothing) Then
                Me.ByStreetOperationCompleted = AddressOf Me.OnByStreetOperationCompleted
            End If
            ' Returns at once. When the response arrives, the base class posts the callback
            ' through the synchronization context that was current here, so in a UI application
            ' the completion handler runs on the UI thread.
            Me.InvokeAsync("ByStreet", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByStreetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion notice for ByStreet. Anything that goes wrong in
        ''' the call arrives here in invokeArgs.Error rather than as a thrown exception.
        ''' </summary>
        Private Sub OnByStreetOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field VB keeps for the ByStreetCompleted event. With no
            ' handler attached it is Nothing, and the result, including any error, is silently
            ' discarded.
            If (Not (Me.ByStreetCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here, so this cast is
                ' expected to succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or Cancelled is True, handlers should not rely on Results holding a usable
                ' value.
                RaiseEvent ByStreetCompleted(Me, New ByStreetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first string is the SOAP action header value. The namespaces apply to the request
        ''' and response wrapper elements. Literal use with wrapped style puts each argument as a
        ''' child element, named after its parameter, inside one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet_Dataset(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Blocks the calling thread until the response arrives or the request fails. A SOAP
            ' fault surfaces as a thrown exception, not as a return value. For example, passing
            ' "High Street", "Leeds", True sends six child elements in this array's order.
            Dim results() As Object = Me.Invoke("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId})
            ' Invoke returns the operation's return value in element 0. CType yields Nothing when
            ' the response carries no value and throws InvalidCastException if the deserialised
            ' object is not a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns the IAsyncResult the caller must
        ''' later pass to EndByStreet_Dataset. The callback may run on another thread, and
        ''' asyncState is exposed through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginByStreet_Dataset(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if the request is still running, then rethrows any failure from the
        ''' call. The IAsyncResult must come from BeginByStreet_Dataset, because the result array is
        ''' cast to DataSet without checking which operation produced it.
        ''' </summary>
        Public Function EndByStreet_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with no user state, so the completed event args carry
        ''' Nothing in UserState.
        ''' </summary>
        Public Overloads Sub ByStreet_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreet_DatasetAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of ByStreet_Dataset. It uses its own callback field and event, so it
        ''' never raises ByStreetCompleted.
        ''' </summary>
        Public Overloads Sub ByStreet_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily binds the shared callback once, as in the other Async methods, so repeated
            ' calls reuse one delegate.
            If (Me.ByStreet_DatasetOperationCompleted Is Nothing) Then
                Me.ByStreet_DatasetOperationCompleted = AddressOf Me.OnByStreet_DatasetOperationCompleted
            End If
            ' The operation name string must match the proxy method that carries the SOAP
            ' attribute, because the base class looks up the serialisation mapping by that name.
            Me.InvokeAsync("ByStreet_Dataset", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId}, Me.ByStreet_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the request finishes and turns the generic completion data into the
        ''' DataSet-specific event args type.
        ''' </summary>
        Private Sub OnByStreet_DatasetOperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is dropped, so a caller that forgets to attach
            ' ByStreet_DatasetCompleted before starting the call never learns the outcome.
            If (Not (Me.ByStreet_DatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender passed is this proxy instance, so one handler can serve several
                ' proxies and still know which one finished.
                RaiseEvent ByStreet_DatasetCompleted(Me, New ByStreet_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filtered variant of the street lookup: a Building string replaces the Fuzzy flag, and
        ''' the response deserialises into InterimResults rather than a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetFiltered", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetFiltered(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The third element is now the Building string. Changing the parameter list without
            ' updating this array would shift every later value into the wrong SOAP element.
            Dim results() As Object = Me.Invoke("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to InterimResults. A missing value yields Nothing rather than an
            ' exception.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of ByStreetFiltered. Pair it with EndByStreetFiltered, not with
        ''' another End method, so the cast matches the response type.
        ''' </summary>
        Public Function BeginByStreetFiltered(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call ends and rethrows any fault before the cast is reached.
        ''' </summary>
        Public Function EndByStreetFiltered(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState to the full overload below.
        ''' </summary>
        Public Overloads Sub ByStreetFilteredAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreetFilteredAsync(Street, Town, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async entry point for the filtered street search. Its completion is reported only
        ''' through ByStreetFilteredCompleted.
        ''' </summary>
        Public Overloads Sub ByStreetFilteredAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The callback is created on first use and then kept in the field for every later call
            ' on this instance.
            If (Me.ByStreetFilteredOperationCompleted Is Nothing) Then
                Me.ByStreetFilteredOperationCompleted = AddressOf Me.OnByStreetFilteredOperationCompleted
            End If
            ' The argument order must stay identical to the blocking form, because both send the
            ' same SOAP operation.
            Me.InvokeAsync("ByStreetFiltered", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, Me.ByStreetFilteredOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome of ByStreetFiltered for subscribers of its Completed event.
        ''' </summary>
        Private Sub OnByStreetFilteredOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing is listening, so the result is not kept
            ' anywhere.
            If (Not (Me.ByStreetFilteredCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to ByStreetFilteredAsync, or Nothing when the
                ' shorter overload was used.
                RaiseEvent ByStreetFilteredCompleted(Me, New ByStreetFilteredCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same inputs as ByStreetFiltered, but the response is read as a DataSet. Only the SOAP
        ''' action and operation name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetFiltered_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetFiltered_Dataset(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Sends Street, Town, Building and then the three account values, in that order, as
            ' wrapped elements of the request.
            Dim results() As Object = Me.Invoke("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId})
            ' Casts the single return value. The DataSet's table layout comes from the service
            ' response and is not fixed by this code.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of the DataSet-returning filtered search. The returned handle is the only way
        ''' to collect its result.
        ''' </summary>
        Public Function BeginByStreetFiltered_Dataset(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure captured during the asynchronous request, then casts element 0 to
        ''' DataSet.
        ''' </summary>
        Public Function EndByStreetFiltered_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Shorter overload. Completions started here cannot be told apart by UserState, since it
        ''' is always Nothing.
        ''' </summary>
        Public Overloads Sub ByStreetFiltered_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreetFiltered_DatasetAsync(Street, Town, Building, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based filtered search returning a DataSet through
        ''' ByStreetFiltered_DatasetCompleted.
        ''' </summary>
        Public Overloads Sub ByStreetFiltered_DatasetAsync(ByVal Street As String, ByVal Town As String, ByVal Building As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily assigns the callback. Keeping it in a field means the delegate is built once
            ' per proxy instance.
            If (Me.ByStreetFiltered_DatasetOperationCompleted Is Nothing) Then
                Me.ByStreetFiltered_DatasetOperationCompleted = AddressOf Me.OnByStreetFiltered_DatasetOperationCompleted
            End If
            ' The name string doubles as the key for the method's serialisation metadata, so a
            ' rename of the method must be reflected here.
            Me.InvokeAsync("ByStreetFiltered_Dataset", New Object() {Street, Town, Building, AccountCode, LicenseKey, MachineId}, Me.ByStreetFiltered_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion data into ByStreetFiltered_DatasetCompletedEventArgs.
        ''' </summary>
        Private Sub OnByStreetFiltered_DatasetOperationCompleted(ByVal arg As Object)
            ' No subscribers means the outcome, including errors, is discarded.
            If (Not (Me.ByStreetFiltered_DatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed over as is, and reading a typed result from it
                ' is left to the event args type.
                RaiseEvent ByStreetFiltered_DatasetCompleted(Me, New ByStreetFiltered_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Street search with two extra enum inputs for language and content type, returning
        ''' CombinedResults. It is the only street form here that takes them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreet_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreet_Combined(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' The enum values are serialised by the XML serializer as their member names, not as
            ' numbers. The argument array has eight elements, with Language seventh and
            ' ContentType eighth.
            Dim results() As Object = Me.Invoke("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' CombinedResults is cast from element 0. A service response with no body value gives
            ' Nothing.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Begin form with all eight service arguments. callback and asyncState are consumed by the
        ''' base class and are not sent to the service.
        ''' </summary>
        Public Function BeginByStreet_Combined(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginByStreet_Combined call, blocking if it has not finished and rethrowing
        ''' any fault.
        ''' </summary>
        Public Function EndByStreet_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState so callers that need no correlation can use the shorter
        ''' signature.
        ''' </summary>
        Public Overloads Sub ByStreet_CombinedAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByStreet_CombinedAsync(Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based combined street search. Its result is delivered through
        ''' ByStreet_CombinedCompleted.
        ''' </summary>
        Public Overloads Sub ByStreet_CombinedAsync(ByVal Street As String, ByVal Town As String, ByVal Fuzzy As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' The callback field is created on the first Async call and reused afterwards.
            If (Me.ByStreet_CombinedOperationCompleted Is Nothing) Then
                Me.ByStreet_CombinedOperationCompleted = AddressOf Me.OnByStreet_CombinedOperationCompleted
            End If
            ' The same eight-element order as the blocking form is required, since both target the
            ' ByStreet_Combined operation.
            Me.InvokeAsync("ByStreet_Combined", New Object() {Street, Town, Fuzzy, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByStreet_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds ByStreet_CombinedCompletedEventArgs from the base class completion data.
        ''' </summary>
        Private Sub OnByStreet_CombinedOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed the handler does nothing, so the response is lost.
            If (Not (Me.ByStreet_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByStreet_CombinedCompleted(Me, New ByStreet_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Building-name search within a town. JustBuildings is sent as a boolean element, and the
        ''' response is read as InterimResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Parameter order here is Building, Town, JustBuildings, which differs from
            ' ByBuilding_Dataset, so the two argument arrays cannot be shared.
            Dim results() As Object = Me.Invoke("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId})
            ' Returns element 0 as InterimResults, or Nothing if the response carried no value.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the building search. Collect the result with EndByBuilding.
        ''' </summary>
        Public Function BeginByBuilding(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if needed, rethrows a failed call's exception, and casts the single result to
        ''' InterimResults.
        ''' </summary>
        Public Function EndByBuilding(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as the correlation state.
        ''' </summary>
        Public Overloads Sub ByBuildingAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByBuildingAsync(Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based building search. Completion arrives through ByBuildingCompleted on the
        ''' context captured at the call.
        ''' </summary>
        Public Overloads Sub ByBuildingAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created only once per instance; afterwards the existing field value
            ' is passed.
            If (Me.ByBuildingOperationCompleted Is Nothing) Then
                Me.ByBuildingOperationCompleted = AddressOf Me.OnByBuildingOperationCompleted
            End If
            ' Argument order mirrors the blocking ByBuilding call, with Town before JustBuildings.
            Me.InvokeAsync("ByBuilding", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId}, Me.ByBuildingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion of ByBuilding into ByBuildingCompletedEventArgs.
        ''' </summary>
        Private Sub OnByBuildingOperationCompleted(ByVal arg As Object)
            ' With no handler attached, neither the result nor any error reaches the caller.
            If (Not (Me.ByBuildingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByBuildingCompleted(Me, New ByBuildingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ByBuilding, this signature takes JustBuildings before Town. Positional callers
        ''' must follow this order, or a town name will not even compile into the Boolean slot under
        ''' strict typing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding_Dataset", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding_Dataset(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The array keeps this method's own order, so element 1 is JustBuildings and element 2
            ' is Town. Reordering the parameters without reordering this array would send values
            ' under the wrong elements.
            Dim results() As Object = Me.Invoke("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId})
            ' Casts the returned value to DataSet, giving Nothing when none was sent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form using the same JustBuildings-before-Town order as the blocking DataSet call.
        ''' </summary>
        Public Function BeginByBuilding_Dataset(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the call and rethrows any fault before casting element 0.
        ''' </summary>
        Public Function EndByBuilding_Dataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Shorter overload with no user state, keeping the JustBuildings-before-Town order when
        ''' forwarding.
        ''' </summary>
        Public Overloads Sub ByBuilding_DatasetAsync(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByBuilding_DatasetAsync(Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. It must be given its arguments in this method's order, not
        ''' ByBuildingAsync's.
        ''' </summary>
        Public Overloads Sub ByBuilding_DatasetAsync(ByVal Building As String, ByVal JustBuildings As Boolean, ByVal Town As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' First use stores the delegate; later calls skip the assignment.
            If (Me.ByBuilding_DatasetOperationCompleted Is Nothing) Then
                Me.ByBuilding_DatasetOperationCompleted = AddressOf Me.OnByBuilding_DatasetOperationCompleted
            End If
            ' Passes the six values in declaration order and returns immediately.
            Me.InvokeAsync("ByBuilding_Dataset", New Object() {Building, JustBuildings, Town, AccountCode, LicenseKey, MachineId}, Me.ByBuilding_DatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the DataSet building search outcome for ByBuilding_DatasetCompleted subscribers.
        ''' </summary>
        Private Sub OnByBuilding_DatasetOperationCompleted(ByVal arg As Object)
            ' Unsubscribed completions are dropped silently.
            If (Not (Me.ByBuilding_DatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error let handlers tell a failed or cancelled call from one that
                ' returned an empty DataSet.
                RaiseEvent ByBuilding_DatasetCompleted(Me, New ByBuilding_DatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combined building search. It follows ByBuilding's order of Building, Town,
        ''' JustBuildings, then adds the language and content type enums.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByBuilding_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByBuilding_Combined(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Eight values in declaration order. The enums are written as their member names by
            ' the XML serializer.
            Dim results() As Object = Me.Invoke("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Returns the deserialised CombinedResults from element 0.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the combined building search. Only the first eight parameters go
        ''' to the service.
        ''' </summary>
        Public Function BeginByBuilding_Combined(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginByBuilding_Combined call and rethrows any failure.
        ''' </summary>
        Public Function EndByBuilding_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState to the nine-parameter overload.
        ''' </summary>
        Public Overloads Sub ByBuilding_CombinedAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByBuilding_CombinedAsync(Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based combined building search, reported through ByBuilding_CombinedCompleted.
        ''' </summary>
        Public Overloads Sub ByBuilding_CombinedAsync(ByVal Building As String, ByVal Town As String, ByVal JustBuildings As Boolean, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Lazily creates the callback so each proxy instance allocates it only once.
            If (Me.ByBuilding_CombinedOperationCompleted Is Nothing) Then
                Me.ByBuilding_CombinedOperationCompleted = AddressOf Me.OnByBuilding_CombinedOperationCompleted
            End If
            ' Argument order must match the blocking ByBuilding_Combined so both send the same
            ' SOAP body layout.
            Me.InvokeAsync("ByBuilding_Combined", New Object() {Building, Town, JustBuildings, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByBuilding_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class completion into ByBuilding_CombinedCompletedEventArgs.
        ''' </summary>
        Private Sub OnByBuilding_CombinedOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached.
            If (Not (Me.ByBuilding_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByBuilding_CombinedCompleted(Me, New ByBuilding_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by a single street key instead of free text, sending four values and reading
        ''' InterimResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' The key string is passed through unchanged. Any validation of its format happens at
            ' the service, so a bad key surfaces as a fault thrown from Invoke.
            Dim results() As Object = Me.Invoke("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Casts the single return value to InterimResults.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Begin form of the street-key lookup. It returns the handle EndByStreetKey needs.
        ''' </summary>
        Public Function BeginByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the key lookup finishes, rethrows failures, and casts the result.
        ''' </summary>
        Public Function EndByStreetKey(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Shorter overload that supplies Nothing for userState.
        ''' </summary>
        Public Overloads Sub ByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreetKeyAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based street-key lookup, reported through ByStreetKeyCompleted.
        ''' </summary>
        Public Overloads Sub ByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The callback is assigned once and reused for every later call on this proxy.
            If (Me.ByStreetKeyOperationCompleted Is Nothing) Then
                Me.ByStreetKeyOperationCompleted = AddressOf Me.OnByStreetKeyOperationCompleted
            End If
            ' Four-element argument array in declaration order: key first, then the three account
            ' values.
            Me.InvokeAsync("ByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.ByStreetKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the key lookup outcome in ByStreetKeyCompletedEventArgs.
        ''' </summary>
        Private Sub OnByStreetKeyOperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is ignored.
            If (Not (Me.ByStreetKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByStreetKeyCompleted(Me, New ByStreetKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DataSet form of the street-key lookup. Its operation name spells "DataSet" where the
        ''' street and building forms spell "Dataset", and the strings here must keep that exact
        ''' spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Sends the same four values as ByStreetKey but names the DataSet operation.
            Dim results() As Object = Me.Invoke("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Element 0 is cast to DataSet, or Nothing when no value came back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin half of the DataSet key lookup, to be finished with EndByStreetKey_DataSet.
        ''' </summary>
        Public Function BeginByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and rethrows any failure of the asynchronous key lookup before casting.
        ''' </summary>
        Public Function EndByStreetKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the correlation state.
        ''' </summary>
        Public Overloads Sub ByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByStreetKey_DataSetAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based DataSet key lookup delivering through ByStreetKey_DataSetCompleted.
        ''' </summary>
        Public Overloads Sub ByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' First call stores the delegate; subsequent calls reuse it.
            If (Me.ByStreetKey_DataSetOperationCompleted Is Nothing) Then
                Me.ByStreetKey_DataSetOperationCompleted = AddressOf Me.OnByStreetKey_DataSetOperationCompleted
            End If
            ' The operation name must match the proxy method's exact spelling for the base class
            ' lookup to find its metadata.
            Me.InvokeAsync("ByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.ByStreetKey_DataSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into ByStreetKey_DataSetCompletedEventArgs.
        ''' </summary>
        Private Sub OnByStreetKey_DataSetOperationCompleted(ByVal arg As Object)
            ' No handler attached means the response is not surfaced.
            If (Not (Me.ByStreetKey_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByStreetKey_DataSetCompleted(Me, New ByStreetKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Combined street-key lookup. Unlike the street and building combined forms, it has no
        ''' Town or flag argument, so Language and ContentType are the fifth and sixth values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByStreetKey_Combined", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByStreetKey_Combined(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType) As CombinedResults
            ' Six values in declaration order, with the enums serialised as their member names.
            Dim results() As Object = Me.Invoke("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType})
            ' Returns the deserialised CombinedResults from element 0.
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Begin form. Only the first six parameters become request elements.
        ''' </summary>
        Public Function BeginByStreetKey_Combined(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the combined key lookup, rethrowing any fault.
        ''' </summary>
        Public Function EndByStreetKey_Combined(ByVal asyncResult As System.IAsyncResult) As CombinedResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CombinedResults)
        End Function
        
        ''' <summary>
        ''' Shorter overload supplying Nothing for userState.
        ''' </summary>
        Public Overloads Sub ByStreetKey_CombinedAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType)
            Me.ByStreetKey_CombinedAsync(StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based combined key lookup, reported through ByStreetKey_CombinedCompleted.
        ''' </summary>
        Public Overloads Sub ByStreetKey_CombinedAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal Language As enLanguage, ByVal ContentType As enContentType, ByVal userState As Object)
            ' Lazily creates and stores the callback on first use.
            If (Me.ByStreetKey_CombinedOperationCompleted Is Nothing) Then
                Me.ByStreetKey_CombinedOperationCompleted = AddressOf Me.OnByStreetKey_CombinedOperationCompleted
            End If
            ' Keeps the same six-element order as the blocking form.
            Me.InvokeAsync("ByStreetKey_Combined", New Object() {StreetKey, AccountCode, LicenseKey, MachineId, Language, ContentType}, Me.ByStreetKey_CombinedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in ByStreetKey_CombinedCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnByStreetKey_CombinedOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached.
            If (Not (Me.ByStreetKey_CombinedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ByStreetKey_CombinedCompleted(Me, New ByStreetKey_CombinedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by a locality key with the same four-value shape as ByStreetKey, returning
        ''' InterimResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/ByLocalityKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ByLocalityKey(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As InterimResults
            ' Sends the locality key first, then the three account values, and blocks until the
            ' reply or a thrown fault.
            Dim results() As Object = Me.Invoke("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId})
            ' Casts element 0 to InterimResults, giving Nothing when the response carries no
            ' value.
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the locality-key lookup, paired with EndByLocalityKey.
        ''' </summary>
        Public Function BeginByLocalityKey(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ByLocalityKey", New Object() {LocalityKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if necessary, rethrows any failure of the call, and casts the single result.
        ''' </summary>
        Public Function EndByLocalityKey(ByVal asyncResult As System.IAsyncResult) As InterimResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),InterimResults)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with Nothing as userState, so the completed event
        ''' cannot distinguish calls started this way.
        ''' </summary>
        Public Overloads Sub ByLocalityKeyAsync(ByVal LocalityKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.ByLocalityKeyAsync(LocalityKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub
        
    End Class
    
End Namespace
