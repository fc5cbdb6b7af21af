Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReference
    
    ''' <summary>
    ''' SOAP client for one remote stock service over HTTP, built on SoapHttpClientProtocol. Each
    ''' remote operation is offered in three styles that all send the same message: a blocking call,
    ''' a Begin/End pair following the IAsyncResult pattern, and an Async method whose result
    ''' arrives through a matching Completed event. The attributes set the binding name and
    ''' namespace that the SOAP messages must carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1087.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ObsatiaStockServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ObsatiaStockService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates, one per operation, all left Nothing until first needed. Each Async
        ''' method creates its delegate on first use and then reuses it for every later call to that
        ''' operation.
        ''' </summary>
        Private PostBranchStockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStockOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStock_bybranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PostWebOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PGCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PUGCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getStock_byProductbranchOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller set UseDefaultCredentials. False means the constructor
        ''' switched it on automatically, so the Url setter may still switch it off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. When that endpoint is localhost on port
        ''' 1024 or higher, default Windows credentials are turned on and marked as not explicit.
        ''' Any other endpoint is marked explicit, so later Url changes never alter credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url property rather than MyBase.Url. At this point
            ' MyBase.Url is still unset, so the setter's credential reset cannot trigger.
            Me.Url = Global.PelleTro.My.MySettings.Default.RetailTillV2_WebReference_ObsatiaStockService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint also drops credentials
        ''' that were only enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, credentials were not set
                ' by the caller, and the new URL is not local. Example: going from localhost port
                ' 8080 to a remote host clears default credentials. Going from localhost port 8080
                ' to localhost port 9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so the explicit flag stays false. Writing through the
                    ' shadowing property would mark the value as caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose the value. After any set,
        ''' the Url setter leaves credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each PostBranchStockAsync call, carrying its result, error, cancel flag
        ''' and user state. InvokeAsync posts completions through the SynchronizationContext
        ''' captured at call time, so in a UI app handlers run on the thread that started the call.
        ''' </summary>
        Public Event PostBranchStockCompleted As PostBranchStockCompletedEventHandler
        
        Public Event getStockCompleted As getStockCompletedEventHandler
        
        Public Event getStock_bybranchCompleted As getStock_bybranchCompletedEventHandler
        
        Public Event getDatasetCompleted As getDatasetCompletedEventHandler
        
        Public Event PostWebOrderCompleted As PostWebOrderCompletedEventHandler
        
        Public Event ExyCompleted As ExyCompletedEventHandler
        
        Public Event PGCCompleted As PGCCompletedEventHandler
        
        Public Event PUGCCompleted As PUGCCompletedEventHandler
        
        Public Event getStock_byProductbranchCompleted As getStock_byProductbranchCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. Invoke serialises the arguments in the order given into a literal,
        ''' wrapped SOAP body and waits for the reply. A SOAP fault surfaces as an exception thrown
        ''' from Invoke. results(0) holds the return value, unboxed here to Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PostBranchStock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostBranchStock(ByVal ds As System.Data.DataSet, ByVal BranchCode As String) As Boolean
            Dim results() As Object = Me.Invoke("PostBranchStock", New Object() {ds, BranchCode})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later be passed
        ''' to EndPostBranchStock to get the result or any exception.
        ''' </summary>
        Public Function BeginPostBranchStock(ByVal ds As System.Data.DataSet, ByVal BranchCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PostBranchStock", New Object() {ds, BranchCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call has not finished yet and rethrows any failure from the
        ''' request. It accepts only an IAsyncResult returned by the matching Begin method.
        ''' </summary>
        Public Function EndPostBranchStock(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as user state means this call cannot be targeted by CancelAsync.
        ''' </summary>
        Public Overloads Sub PostBranchStockAsync(ByVal ds As System.Data.DataSet, ByVal BranchCode As String)
            Me.PostBranchStockAsync(ds, BranchCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant that never blocks. userState tags the call so the Completed handler
        ''' can match it and CancelAsync can find it. SoapHttpClientProtocol rejects a non-Nothing
        ''' userState that is already in use by a pending call, so each call needs its own object.
        ''' </summary>
        Public Overloads Sub PostBranchStockAsync(ByVal ds As System.Data.DataSet, ByVal BranchCode As String, ByVal userState As Object)
            If (Me.PostBranchStockOperationCompleted Is Nothing) Then
                Me.PostBranchStockOperationCompleted = AddressOf Me.OnPostBranchStockOperationCompleted
            End If
            ' The cached delegate is invoked once the reply or error arrives. It then raises
            ' PostBranchStockCompleted.
            Me.InvokeAsync("PostBranchStock", New Object() {ds, BranchCode}, Me.PostBranchStockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the posted completion. VB's hidden PostBranchStockCompletedEvent field is
        ''' Nothing when no handler is attached, and then the result, including any error, is simply
        ''' dropped.
        ''' </summary>
        Private Sub OnPostBranchStockOperationCompleted(ByVal arg As Object)
            If (Not (Me.PostBranchStockCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here. Results, Error,
                ' Cancelled and UserState are copied into the operation-specific args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PostBranchStockCompleted(Me, New PostBranchStockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking request for one branch code. The reply is deserialised into a DataSet, and a
        ''' null reply becomes Nothing through the CType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getStock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStock(ByVal BrCode As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getStock", New Object() {BrCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Pair it with EndgetStock on the returned IAsyncResult.
        ''' </summary>
        Public Function BegingetStock(ByVal BrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStock", New Object() {BrCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives and rethrows any request failure. The returned DataSet
        ''' comes from results(0).
        ''' </summary>
        Public Function EndgetStock(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getStockAsync(ByVal BrCode As String)
            Me.getStockAsync(BrCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the shared completion delegate, then queues the request. Any non-Nothing
        ''' userState must be unique among pending calls.
        ''' </summary>
        Public Overloads Sub getStockAsync(ByVal BrCode As String, ByVal userState As Object)
            If (Me.getStockOperationCompleted Is Nothing) Then
                Me.getStockOperationCompleted = AddressOf Me.OngetStockOperationCompleted
            End If
            Me.InvokeAsync("getStock", New Object() {BrCode}, Me.getStockOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when no handler is subscribed to getStockCompleted.
        ''' </summary>
        Private Sub OngetStockOperationCompleted(ByVal arg As Object)
            If (Not (Me.getStockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStockCompleted(Me, New getStockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as getStock, sending one branch code under the getStock_bybranch action. The
        ''' service decides how the two results differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getStock_bybranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStock_bybranch(ByVal BrCode As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getStock_bybranch", New Object() {BrCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. The IAsyncResult is consumed by EndgetStock_bybranch.
        ''' </summary>
        Public Function BegingetStock_bybranch(ByVal BrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStock_bybranch", New Object() {BrCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows request errors. Returns Nothing if the service replied with no DataSet.
        ''' </summary>
        Public Function EndgetStock_bybranch(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getStock_bybranchAsync(ByVal BrCode As String)
            Me.getStock_bybranchAsync(BrCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and routes its completion to OngetStock_bybranchOperationCompleted
        ''' through the delegate cached on first call.
        ''' </summary>
        Public Overloads Sub getStock_bybranchAsync(ByVal BrCode As String, ByVal userState As Object)
            If (Me.getStock_bybranchOperationCompleted Is Nothing) Then
                Me.getStock_bybranchOperationCompleted = AddressOf Me.OngetStock_bybranchOperationCompleted
            End If
            Me.InvokeAsync("getStock_bybranch", New Object() {BrCode}, Me.getStock_bybranchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards results to getStock_bybranchCompleted subscribers only. Without subscribers the
        ''' outcome is lost.
        ''' </summary>
        Private Sub OngetStock_bybranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.getStock_bybranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStock_bybranchCompleted(Me, New getStock_bybranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the given string to the service unchanged and returns the DataSet it produces.
        ''' Nothing on this side inspects or alters the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDataset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDataset(ByVal sql As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getDataset", New Object() {sql})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of getDataset. Finish it with EndgetDataset.
        ''' </summary>
        Public Function BegingetDataset(ByVal sql As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getDataset", New Object() {sql}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until done, then unboxes results(0) to DataSet. Request failures are rethrown
        ''' here.
        ''' </summary>
        Public Function EndgetDataset(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getDatasetAsync(ByVal sql As String)
            Me.getDatasetAsync(sql, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request with the cached completion delegate, creating that delegate the first
        ''' time.
        ''' </summary>
        Public Overloads Sub getDatasetAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.getDatasetOperationCompleted Is Nothing) Then
                Me.getDatasetOperationCompleted = AddressOf Me.OngetDatasetOperationCompleted
            End If
            Me.InvokeAsync("getDataset", New Object() {sql}, Me.getDatasetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getDatasetCompleted with the call's result, error and cancel state when a handler
        ''' exists.
        ''' </summary>
        Private Sub OngetDatasetOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDatasetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDatasetCompleted(Me, New getDatasetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one DataSet and returns the string the service replies with. A null reply comes
        ''' back as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PostWebOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostWebOrder(ByVal ds As System.Data.DataSet) As String
            Dim results() As Object = Me.Invoke("PostWebOrder", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Pass the IAsyncResult to EndPostWebOrder.
        ''' </summary>
        Public Function BeginPostWebOrder(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PostWebOrder", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the reply, rethrows failures, and unboxes the string result.
        ''' </summary>
        Public Function EndPostWebOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PostWebOrderAsync(ByVal ds As System.Data.DataSet)
            Me.PostWebOrderAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based send. The outcome is delivered through PostWebOrderCompleted.
        ''' </summary>
        Public Overloads Sub PostWebOrderAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.PostWebOrderOperationCompleted Is Nothing) Then
                Me.PostWebOrderOperationCompleted = AddressOf Me.OnPostWebOrderOperationCompleted
            End If
            Me.InvokeAsync("PostWebOrder", New Object() {ds}, Me.PostWebOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion is discarded when PostWebOrderCompleted has no handlers.
        ''' </summary>
        Private Sub OnPostWebOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.PostWebOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PostWebOrderCompleted(Me, New PostWebOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one string under the Exy action and returns the string result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Exy", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Exy(ByVal str As String) As String
            Dim results() As Object = Me.Invoke("Exy", New Object() {str})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Complete it with EndExy.
        ''' </summary>
        Public Function BeginExy(ByVal str As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Exy", New Object() {str}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows request errors from the asynchronous call and returns results(0) as String.
        ''' </summary>
        Public Function EndExy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExyAsync(ByVal str As String)
            Me.ExyAsync(str, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once, then queues the request tagged with userState.
        ''' </summary>
        Public Overloads Sub ExyAsync(ByVal str As String, ByVal userState As Object)
            If (Me.ExyOperationCompleted Is Nothing) Then
                Me.ExyOperationCompleted = AddressOf Me.OnExyOperationCompleted
            End If
            Me.InvokeAsync("Exy", New Object() {str}, Me.ExyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ExyCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnExyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExyCompleted(Me, New ExyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six arguments go out in exactly this order, because Invoke maps array positions to the
        ''' SOAP parameters. Reordering the array without changing the signature would send values
        ''' under the wrong element names. val1 is sent as a Decimal and OrderRef as an Integer. The
        ''' reply is a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PGC", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PGC(ByVal GiftCardReference As String, ByVal val1 As Decimal, ByVal OrderRef As Integer, ByVal TransactionType As String, ByVal brcode As String, ByVal usercode As String) As Boolean
            Dim results() As Object = Me.Invoke("PGC", New Object() {GiftCardReference, val1, OrderRef, TransactionType, brcode, usercode})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same six arguments in the same order, plus callback and state. Finish the call with
        ''' EndPGC.
        ''' </summary>
        Public Function BeginPGC(ByVal GiftCardReference As String, ByVal val1 As Decimal, ByVal OrderRef As Integer, ByVal TransactionType As String, ByVal brcode As String, ByVal usercode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PGC", New Object() {GiftCardReference, val1, OrderRef, TransactionType, brcode, usercode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives and rethrows failures, then unboxes the Boolean.
        ''' </summary>
        Public Function EndPGC(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as user state, so the call cannot be
        ''' cancelled by state.
        ''' </summary>
        Public Overloads Sub PGCAsync(ByVal GiftCardReference As String, ByVal val1 As Decimal, ByVal OrderRef As Integer, ByVal TransactionType As String, ByVal brcode As String, ByVal usercode As String)
            Me.PGCAsync(GiftCardReference, val1, OrderRef, TransactionType, brcode, usercode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the six-argument request. Its completion is routed through the lazily created
        ''' PGCOperationCompleted delegate.
        ''' </summary>
        Public Overloads Sub PGCAsync(ByVal GiftCardReference As String, ByVal val1 As Decimal, ByVal OrderRef As Integer, ByVal TransactionType As String, ByVal brcode As String, ByVal usercode As String, ByVal userState As Object)
            If (Me.PGCOperationCompleted Is Nothing) Then
                Me.PGCOperationCompleted = AddressOf Me.OnPGCOperationCompleted
            End If
            Me.InvokeAsync("PGC", New Object() {GiftCardReference, val1, OrderRef, TransactionType, brcode, usercode}, Me.PGCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PGCCompleted when subscribed. Otherwise the outcome is dropped.
        ''' </summary>
        Private Sub OnPGCOperationCompleted(ByVal arg As Object)
            If (Not (Me.PGCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PGCCompleted(Me, New PGCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a DataSet and a branch code, and returns the service's Boolean reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PUGC", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PUGC(ByVal ds As System.Data.DataSet, ByVal BranchCode As String) As Boolean
            Dim results() As Object = Me.Invoke("PUGC", New Object() {ds, BranchCode})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Non-blocking start. Finish it with EndPUGC.
        ''' </summary>
        Public Function BeginPUGC(ByVal ds As System.Data.DataSet, ByVal BranchCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PUGC", New Object() {ds, BranchCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows request errors and unboxes results(0) to Boolean.
        ''' </summary>
        Public Function EndPUGC(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub PUGCAsync(ByVal ds As System.Data.DataSet, ByVal BranchCode As String)
            Me.PUGCAsync(ds, BranchCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the delegate on first use, then queues the request with the caller's userState.
        ''' </summary>
        Public Overloads Sub PUGCAsync(ByVal ds As System.Data.DataSet, ByVal BranchCode As String, ByVal userState As Object)
            If (Me.PUGCOperationCompleted Is Nothing) Then
                Me.PUGCOperationCompleted = AddressOf Me.OnPUGCOperationCompleted
            End If
            Me.InvokeAsync("PUGC", New Object() {ds, BranchCode}, Me.PUGCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion to PUGCCompleted handlers when any exist.
        ''' </summary>
        Private Sub OnPUGCOperationCompleted(ByVal arg As Object)
            If (Not (Me.PUGCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PUGCCompleted(Me, New PUGCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two strings, branch code first and product code second, and returns the DataSet
        ''' reply. Swapping the arguments changes which element each value is sent as.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getStock_byProductbranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStock_byProductbranch(ByVal BrCode As String, ByVal productcode As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getStock_byProductbranch", New Object() {BrCode, productcode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start with the same argument order. Finish it with
        ''' EndgetStock_byProductbranch.
        ''' </summary>
        Public Function BegingetStock_byProductbranch(ByVal BrCode As String, ByVal productcode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStock_byProductbranch", New Object() {BrCode, productcode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion and rethrows failures. Returns Nothing when the reply holds no
        ''' DataSet.
        ''' </summary>
        Public Function EndgetStock_byProductbranch(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getStock_byProductbranchAsync(ByVal BrCode As String, ByVal productcode As String)
            Me.getStock_byProductbranchAsync(BrCode, productcode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the request and caches the completion delegate for reuse.
        ''' </summary>
        Public Overloads Sub getStock_byProductbranchAsync(ByVal BrCode As String, ByVal productcode As String, ByVal userState As Object)
            If (Me.getStock_byProductbranchOperationCompleted Is Nothing) Then
                Me.getStock_byProductbranchOperationCompleted = AddressOf Me.OngetStock_byProductbranchOperationCompleted
            End If
            Me.InvokeAsync("getStock_byProductbranch", New Object() {BrCode, productcode}, Me.getStock_byProductbranchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getStock_byProductbranchCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OngetStock_byProductbranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.getStock_byProductbranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getStock_byProductbranchCompleted(Me, New getStock_byProductbranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call started with this exact userState. Its Completed event
        ''' then reports Cancelled as True. Calls started with Nothing as state cannot be selected
        ''' this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint for the credential rules above. Nothing
        ''' or an empty string gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI throws UriFormatException here. That exception
            ' reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
