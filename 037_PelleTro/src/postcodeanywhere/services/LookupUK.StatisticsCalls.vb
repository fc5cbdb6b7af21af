' Client calls to a remote SOAP web service for statistics by postcode, outcode, sector or street
' key, and for the nearest outcodes or sectors to a point, each offered as a typed result and as a
' DataSet. Every operation comes in three calling styles, all routed through the base
' SoapHttpClientProtocol: a blocking call via Invoke, a Begin/End pair via BeginInvoke and
' EndInvoke, and an event-based Async overload via InvokeAsync. The Begin and Async forms pass the
' blocking method's name as a string, so the SOAP action, namespaces and parameter layout declared
' on that method's attribute govern all three. Each Async form lazily creates one completion
' delegate per operation and stores it in a field. Its On...Completed handler turns the base
' class's InvokeCompletedEventArgs into the operation's own event arguments and raises the
' matching event.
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
        ''' Invoke, BeginInvoke and InvokeAsync all read the SOAP action, request and response
        ''' namespaces, literal use and wrapped style declared here whenever they are given the
        ''' string "StatisticsByPostcode_DataSet". Editing this attribute therefore also changes the
        ''' Begin and Async forms below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByPostcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Invoke blocks until the response arrives and finds this method's metadata through
            ' the name string, which must stay equal to the method's own name. The object array is
            ' serialized by position, so the order Postcode, AccountCode, LicenseKey, MachineId
            ' must match the parameter list. A SOAP fault or transport failure surfaces here as an
            ' exception.
            Dim results() As Object = Me.Invoke("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId})
            ' Element 0 of the returned array holds the return value. CType throws
            ' InvalidCastException if it is not a DataSet and yields Nothing if the response
            ' carried no value.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking and returns an IAsyncResult. When callback is
        ''' not Nothing it runs on completion, and asyncState is handed back through the result's
        ''' AsyncState property.
        ''' </summary>
        Public Function BeginStatisticsByPostcode_DataSet(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginStatisticsByPostcode_DataSet. EndInvoke
        ''' waits if the call is still running and rethrows any failure it met, so errors from the
        ''' Begin form appear here rather than in the callback.
        ''' </summary>
        Public Function EndStatisticsByPostcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards with userState Nothing, so on completion this call cannot be told apart from
        ''' other calls by a state object.
        ''' </summary>
        Public Overloads Sub StatisticsByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByPostcode_DataSetAsync(Postcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form: it returns at once and reports through
        ''' StatisticsByPostcode_DataSetCompleted. A non-Nothing userState identifies the call to
        ''' CancelAsync on the base class and comes back in the event arguments. It must not be
        ''' shared by two calls that are outstanding at the same time.
        ''' </summary>
        Public Overloads Sub StatisticsByPostcode_DataSetAsync(ByVal Postcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' The delegate is created on the first async call only and reused afterwards, so one
            ' instance per client object serves every call of this operation.
            If (Me.StatisticsByPostcode_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByPostcode_DataSetOperationCompleted = AddressOf Me.OnStatisticsByPostcode_DataSetOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and posts the completion
            ' delegate back to it. In a UI application the event is therefore raised on the thread
            ' that started the call.
            Me.InvokeAsync("StatisticsByPostcode_DataSet", New Object() {Postcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByPostcode_DataSetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the base class's completion data typed as Object. It is an
        ''' InvokeCompletedEventArgs carrying the results array, any exception, the cancelled flag
        ''' and the userState.
        ''' </summary>
        Private Sub OnStatisticsByPostcode_DataSetOperationCompleted(ByVal arg As Object)
            ' StatisticsByPostcode_DataSetCompletedEvent is the hidden backing field VB keeps for
            ' the event and is Nothing when no handler is attached. In that case the cast and the
            ' argument object are skipped, and the result is dropped without notice.
            If (Not (Me.StatisticsByPostcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on rather than element 0, so the
                ' event-argument class does its own extraction. Error and Cancelled are forwarded
                ' unchanged, so a failed or cancelled call still raises the event.
                RaiseEvent StatisticsByPostcode_DataSetCompleted(Me, New StatisticsByPostcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern, but the response is deserialized into StatisticsResults instead of a
        ''' DataSet. That class's XML serialization shape must agree with the elements the service
        ''' returns, or fields come back empty or deserialization fails.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByOutcode", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' Index 0 is Outcode, 1 AccountCode, 2 LicenseKey, 3 MachineId. Swapping two of these
            ' strings still compiles but sends each value under the wrong element name.
            Dim results() As Object = Me.Invoke("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            ' A response without a return element gives Nothing here rather than an exception, so
            ' callers should test the result before using it.
            Return CType(results(0), StatisticsResults)
        End Function

        ''' <summary>
        ''' The string "StatisticsByOutcode" ties this call to the attribute on the blocking method.
        ''' Renaming that method without updating the strings breaks all three forms at run time,
        ''' not at compile time.
        ''' </summary>
        Public Function BeginStatisticsByOutcode(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Casts to the same type as the blocking form, so callers get StatisticsResults whichever
        ''' style they use.
        ''' </summary>
        Public Function EndStatisticsByOutcode(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), StatisticsResults)
        End Function

        ''' <summary>
        ''' Example: StatisticsByOutcodeAsync("o", "a", "k", "m") calls the five-argument overload
        ''' with userState Nothing, which sends the same four-element array.
        ''' </summary>
        Public Overloads Sub StatisticsByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsByOutcodeAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsByOutcodeAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' On the first call the field is Nothing and is pointed at
            ' OnStatisticsByOutcodeOperationCompleted. Every later call finds it set and reuses
            ' it.
            If (Me.StatisticsByOutcodeOperationCompleted Is Nothing) Then
                Me.StatisticsByOutcodeOperationCompleted = AddressOf Me.OnStatisticsByOutcodeOperationCompleted
            End If
            ' Completion goes to the stored delegate, not straight to subscribers, so the handler
            ' below decides whether anything is raised.
            Me.InvokeAsync("StatisticsByOutcode", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByOutcodeOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsByOutcodeOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field. With no subscribers the completion is ignored, and
            ' the outcome of an unobserved call, including its error, is lost.
            If (Not (Me.StatisticsByOutcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' StatisticsByOutcodeCompletedEventArgs receives the raw results array and pulls
                ' the typed value out itself. Handlers should check Error and Cancelled before
                ' reading it.
                RaiseEvent StatisticsByOutcodeCompleted(Me, New StatisticsByOutcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DataSet variant of the outcode statistics. The response XML is read back as a DataSet of
        ''' tables rather than a typed object, so column names come from the service's reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByOutcode_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Uses the same four-value positional array as StatisticsByOutcode but a different
            ' method name, so its own attribute selects its action.
            Dim results() As Object = Me.Invoke("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId})
            ' An unexpected element type raises InvalidCastException here, even under Option
            ' Strict Off, because the conversion is explicit.
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginStatisticsByOutcode_DataSet(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is only carried through to the IAsyncResult and is never sent to the
            ' service.
            Return Me.BeginInvoke("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndStatisticsByOutcode_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Calling this twice with the same IAsyncResult, or with one from another operation,
            ' fails inside EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub StatisticsByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards to the five-argument overload with userState Nothing.
            Me.StatisticsByOutcode_DataSetAsync(Outcode, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsByOutcode_DataSetAsync(ByVal Outcode As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazy, one-time wiring of the completion delegate for this operation, kept apart from
            ' the typed outcode operation's field so the two never share handlers.
            If (Me.StatisticsByOutcode_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByOutcode_DataSetOperationCompleted = AddressOf Me.OnStatisticsByOutcode_DataSetOperationCompleted
            End If
            ' The userState is kept locally by the base class and returned in the completion data.
            ' It is not part of the request.
            Me.InvokeAsync("StatisticsByOutcode_DataSet", New Object() {Outcode, AccountCode, LicenseKey, MachineId}, Me.StatisticsByOutcode_DataSetOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsByOutcode_DataSetOperationCompleted(ByVal arg As Object)
            ' Raises nothing when StatisticsByOutcode_DataSetCompleted has no handlers.
            If (Not (Me.StatisticsByOutcode_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight across from the base
                ' class's arguments.
                RaiseEvent StatisticsByOutcode_DataSetCompleted(Me, New StatisticsByOutcode_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sector statistics, returning StatisticsResults. The attribute carries the same
        ''' namespaces as the other operations and differs only in the action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsBySector", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsBySector(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' Sector is sent first, followed by the three account values common to every call
            ' here.
            Dim results() As Object = Me.Invoke("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId})
            ' The cast target must match the return type, which the base class used to deserialize
            ' the response.
            Return CType(results(0), StatisticsResults)
        End Function

        Public Function BeginStatisticsBySector(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the attribute metadata of StatisticsBySector through the method-name string.
            Return Me.BeginInvoke("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndStatisticsBySector(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            ' Blocks the caller if the request has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), StatisticsResults)
        End Function

        ''' <summary>
        ''' Example: StatisticsBySectorAsync(s, a, k, m) becomes StatisticsBySectorAsync(s, a, k, m,
        ''' Nothing).
        ''' </summary>
        Public Overloads Sub StatisticsBySectorAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            Me.StatisticsBySectorAsync(Sector, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsBySectorAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' One delegate instance is created on first use and reused for all later sector calls
            ' on this client.
            If (Me.StatisticsBySectorOperationCompleted Is Nothing) Then
                Me.StatisticsBySectorOperationCompleted = AddressOf Me.OnStatisticsBySectorOperationCompleted
            End If
            ' Returns before the request is sent, so errors never surface from this method and
            ' appear only in the completion event's Error.
            Me.InvokeAsync("StatisticsBySector", New Object() {Sector, AccountCode, LicenseKey, MachineId}, Me.StatisticsBySectorOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsBySectorOperationCompleted(ByVal arg As Object)
            ' The backing field check spares the cast and allocation when no one handles
            ' StatisticsBySectorCompleted.
            If (Not (Me.StatisticsBySectorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StatisticsBySectorCompleted(Me, New StatisticsBySectorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DataSet variant of the sector statistics, with its own action name but the same four
        ''' inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsBySector_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsBySector_DataSet(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The positional array matches the parameter list of this method, which Invoke locates
            ' by the name string.
            Dim results() As Object = Me.Invoke("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginStatisticsBySector_DataSet(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback may be Nothing. The caller then polls or waits on the returned IAsyncResult
            ' and calls the End method.
            Return Me.BeginInvoke("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndStatisticsBySector_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any exception from the request started by the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub StatisticsBySector_DataSetAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with no userState.
            Me.StatisticsBySector_DataSetAsync(Sector, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsBySector_DataSetAsync(ByVal Sector As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Separate lazily created delegate for this operation; it is assigned only while the
            ' field is still Nothing.
            If (Me.StatisticsBySector_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsBySector_DataSetOperationCompleted = AddressOf Me.OnStatisticsBySector_DataSetOperationCompleted
            End If
            ' Completion is posted to the context captured at this call.
            Me.InvokeAsync("StatisticsBySector_DataSet", New Object() {Sector, AccountCode, LicenseKey, MachineId}, Me.StatisticsBySector_DataSetOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsBySector_DataSetOperationCompleted(ByVal arg As Object)
            ' Skips raising when StatisticsBySector_DataSetCompleted has no subscribers.
            If (Not (Me.StatisticsBySector_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StatisticsBySector_DataSetCompleted(Me, New StatisticsBySector_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Statistics for a street key, returning StatisticsResults. The key is passed as an opaque
        ''' string and is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByStreetKey", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As StatisticsResults
            ' StreetKey takes index 0 of the four-value array.
            Dim results() As Object = Me.Invoke("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            ' Yields Nothing if the service returned no element.
            Return CType(results(0), StatisticsResults)
        End Function

        Public Function BeginStatisticsByStreetKey(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Ties to the StatisticsByStreetKey attribute through the name string.
            Return Me.BeginInvoke("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndStatisticsByStreetKey(ByVal asyncResult As System.IAsyncResult) As StatisticsResults
            ' Must be given the IAsyncResult from BeginStatisticsByStreetKey.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), StatisticsResults)
        End Function

        Public Overloads Sub StatisticsByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with userState Nothing.
            Me.StatisticsByStreetKeyAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsByStreetKeyAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the completion delegate once per client object, on first use.
            If (Me.StatisticsByStreetKeyOperationCompleted Is Nothing) Then
                Me.StatisticsByStreetKeyOperationCompleted = AddressOf Me.OnStatisticsByStreetKeyOperationCompleted
            End If
            ' The userState is not transmitted and only returns through the completion event.
            Me.InvokeAsync("StatisticsByStreetKey", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.StatisticsByStreetKeyOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsByStreetKeyOperationCompleted(ByVal arg As Object)
            ' No handler means no event and no trace of the outcome.
            If (Not (Me.StatisticsByStreetKeyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StatisticsByStreetKeyCompleted(Me, New StatisticsByStreetKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DataSet variant of the street-key statistics.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/StatisticsByStreetKey_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StatisticsByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Same four-value order as the typed street-key call.
            Dim results() As Object = Me.Invoke("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginStatisticsByStreetKey_DataSet(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Runs StatisticsByStreetKey_DataSet without blocking.
            Return Me.BeginInvoke("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndStatisticsByStreetKey_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Any failure of the request is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub StatisticsByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with userState Nothing.
            Me.StatisticsByStreetKey_DataSetAsync(StreetKey, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub StatisticsByStreetKey_DataSetAsync(ByVal StreetKey As String, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily sets the delegate field on first use.
            If (Me.StatisticsByStreetKey_DataSetOperationCompleted Is Nothing) Then
                Me.StatisticsByStreetKey_DataSetOperationCompleted = AddressOf Me.OnStatisticsByStreetKey_DataSetOperationCompleted
            End If
            ' Returns at once, and the outcome arrives through
            ' StatisticsByStreetKey_DataSetCompleted.
            Me.InvokeAsync("StatisticsByStreetKey_DataSet", New Object() {StreetKey, AccountCode, LicenseKey, MachineId}, Me.StatisticsByStreetKey_DataSetOperationCompleted, userState)
        End Sub

        Private Sub OnStatisticsByStreetKey_DataSetOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.StatisticsByStreetKey_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StatisticsByStreetKey_DataSetCompleted(Me, New StatisticsByStreetKey_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Nearest outcodes to a point. Both grid coordinates (Easting, Northing) and geographic
        ''' ones (Latitude, Longitude with Datum) are sent, together with Radius and Items. All ten
        ''' values are always sent, so unused coordinates still go out with whatever values the
        ''' caller passed, such as 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestOutcodes", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestOutcodes(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' The Integer, Double and enDatum values are boxed into the array in parameter order:
            ' Easting 0, Northing 1, Latitude 2, Longitude 3, Datum 4, Radius 5, Items 6,
            ' AccountCode 7, LicenseKey 8, MachineId 9.
            Dim results() As Object = Me.Invoke("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            ' The reply is deserialized into NearestResults, and the cast must match that type.
            Return CType(results(0), NearestResults)
        End Function

        Public Function BeginNearestOutcodes(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same ten-value array as the blocking form. callback and asyncState stay
            ' local.
            Return Me.BeginInvoke("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndNearestOutcodes(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Waits for and returns the NearestResults of the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), NearestResults)
        End Function

        Public Overloads Sub NearestOutcodesAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' The ten-argument overload adds Nothing as an eleventh argument, userState, which is
            ' not part of the request array.
            Me.NearestOutcodesAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub NearestOutcodesAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the completion delegate once, on the first NearestOutcodesAsync call.
            If (Me.NearestOutcodesOperationCompleted Is Nothing) Then
                Me.NearestOutcodesOperationCompleted = AddressOf Me.OnNearestOutcodesOperationCompleted
            End If
            ' The request array has ten elements, and userState travels separately to the
            ' completion event.
            Me.InvokeAsync("NearestOutcodes", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOutcodesOperationCompleted, userState)
        End Sub

        Private Sub OnNearestOutcodesOperationCompleted(ByVal arg As Object)
            ' Raises NearestOutcodesCompleted only if handlers are attached.
            If (Not (Me.NearestOutcodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed NearestResults is extracted by the event-argument class from the raw
                ' results array.
                RaiseEvent NearestOutcodesCompleted(Me, New NearestOutcodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DataSet variant of the nearest-outcodes lookup, taking the same ten inputs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestOutcodes_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestOutcodes_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' The positional order must match the parameter list exactly, as in NearestOutcodes.
            Dim results() As Object = Me.Invoke("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginNearestOutcodes_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the NearestOutcodes_DataSet attribute through the name string.
            Return Me.BeginInvoke("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndNearestOutcodes_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows failures from the request started by the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub NearestOutcodes_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with userState Nothing.
            Me.NearestOutcodes_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub NearestOutcodes_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Lazily wires the delegate field for this operation.
            If (Me.NearestOutcodes_DataSetOperationCompleted Is Nothing) Then
                Me.NearestOutcodes_DataSetOperationCompleted = AddressOf Me.OnNearestOutcodes_DataSetOperationCompleted
            End If
            ' Completion is posted back to the caller's synchronization context.
            Me.InvokeAsync("NearestOutcodes_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestOutcodes_DataSetOperationCompleted, userState)
        End Sub

        Private Sub OnNearestOutcodes_DataSetOperationCompleted(ByVal arg As Object)
            ' Skips raising when no one handles NearestOutcodes_DataSetCompleted.
            If (Not (Me.NearestOutcodes_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestOutcodes_DataSetCompleted(Me, New NearestOutcodes_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Nearest sectors to a point, with the same ten inputs and the same NearestResults type as
        ''' the nearest-outcodes call but a different action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestSectors", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestSectors(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As NearestResults
            ' Index 4 is Datum and index 6 is Items. As everywhere here, reordering the array
            ' silently sends values under the wrong names.
            Dim results() As Object = Me.Invoke("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), NearestResults)
        End Function

        Public Function BeginNearestSectors(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts NearestSectors without blocking.
            Return Me.BeginInvoke("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndNearestSectors(ByVal asyncResult As System.IAsyncResult) As NearestResults
            ' Must receive the IAsyncResult from BeginNearestSectors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), NearestResults)
        End Function

        Public Overloads Sub NearestSectorsAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Forwards with userState Nothing.
            Me.NearestSectorsAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

        Public Overloads Sub NearestSectorsAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal userState As Object)
            ' Creates the delegate only on the first call.
            If (Me.NearestSectorsOperationCompleted Is Nothing) Then
                Me.NearestSectorsOperationCompleted = AddressOf Me.OnNearestSectorsOperationCompleted
            End If
            ' Returns immediately, and the result arrives through NearestSectorsCompleted.
            Me.InvokeAsync("NearestSectors", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, Me.NearestSectorsOperationCompleted, userState)
        End Sub

        Private Sub OnNearestSectorsOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is dropped.
            If (Not (Me.NearestSectorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NearestSectorsCompleted(Me, New NearestSectorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' DataSet variant of the nearest-sectors lookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("PostcodeAnywhere2/NearestSectors_DataSet", RequestNamespace:="PostcodeAnywhere2", ResponseNamespace:="PostcodeAnywhere2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NearestSectors_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String) As System.Data.DataSet
            ' Uses the same ten-value order as NearestSectors.
            Dim results() As Object = Me.Invoke("NearestSectors_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginNearestSectors_DataSet(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts NearestSectors_DataSet without blocking.
            Return Me.BeginInvoke("NearestSectors_DataSet", New Object() {Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId}, callback, asyncState)
        End Function

        Public Function EndNearestSectors_DataSet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet of the matching Begin call, or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub NearestSectors_DataSetAsync(ByVal Easting As Integer, ByVal Northing As Integer, ByVal Latitude As Double, ByVal Longitude As Double, ByVal Datum As enDatum, ByVal Radius As Integer, ByVal Items As Integer, ByVal AccountCode As String, ByVal LicenseKey As String, ByVal MachineId As String)
            ' Example: NearestSectors_DataSetAsync(e, n, lat, lon, d, r, i, a, k, m) becomes the
            ' same call with an eleventh argument, Nothing, as userState.
            Me.NearestSectors_DataSetAsync(Easting, Northing, Latitude, Longitude, Datum, Radius, Items, AccountCode, LicenseKey, MachineId, Nothing)
        End Sub

    End Class

End Namespace
