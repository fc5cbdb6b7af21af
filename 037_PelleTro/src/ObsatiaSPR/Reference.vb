' Calls a remote SOAP activation service that takes a company name and post code and returns a
' DataSet of activation details. The ObsatiaSpr proxy offers three ways to call the one operation.
' These are a blocking call, a Begin/End pair, and an event-based async call. The async call's
' completion passes through a cached callback into GetActivationDtlsCompleted, whose event args
' expose the DataSet. Url and UseDefaultCredentials share a flag. Default credentials that were
' switched on automatically for a local endpoint are switched off again when the URL moves
' elsewhere, unless the caller set them explicitly.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Threading
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ObsatiaSPR
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ObsatiaSprSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ObsatiaSpr
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first event-based call and reused for later ones.
        ''' </summary>
        Private GetActivationDtlsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor enabled default credentials itself because the URL was
        ''' local. Any assignment through UseDefaultCredentials sets it to true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = "http://www.tillservice.example/lk/ActivationService.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test reads the old URL before it is replaced. Credentials are turned off
                ' only when the old URL was local, the caller never chose credentials, and the new
                ' URL is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Recording the choice stops a later Url change from resetting the caller's
                ' setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetActivationDtlsCompleted As GetActivationDtlsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetActivationDtls", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivationDtls(ByVal CompanyName As String, ByVal PostCode As String) As System.Data.DataSet
            ' Parameters go in the order the service expects: company name, then post code. The
            ' DataSet is the first element of the result array.
            Dim results() As Object = Me.Invoke("GetActivationDtls", New Object() {CompanyName, PostCode})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetActivationDtls(ByVal CompanyName As String, ByVal PostCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndGetActivationDtls, passing it the IAsyncResult returned here.
            Return Me.BeginInvoke("GetActivationDtls", New Object() {CompanyName, PostCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetActivationDtls(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetActivationDtlsAsync(ByVal CompanyName As String, ByVal PostCode As String)
            Me.GetActivationDtlsAsync(CompanyName, PostCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetActivationDtlsAsync(ByVal CompanyName As String, ByVal PostCode As String, ByVal userState As Object)
            If (Me.GetActivationDtlsOperationCompleted Is Nothing) Then
                Me.GetActivationDtlsOperationCompleted = AddressOf Me.OnGetActivationDtlsOperationCompleted
            End If
            Me.InvokeAsync("GetActivationDtls", New Object() {CompanyName, PostCode}, Me.GetActivationDtlsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationDtlsOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached. The hidden event field is Nothing
            ' otherwise.
            If (Not (Me.GetActivationDtlsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActivationDtlsCompleted(Me, New GetActivationDtlsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL counts as non-local. A malformed non-empty URL makes the Uri constructor
            ' throw.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions are needed. For example, localhost on port 8080 returns True, but
            ' localhost on port 80 returns False because the port is below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
    System.Diagnostics.DebuggerStepThroughAttribute(),  _
    System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetActivationDtlsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws if the call failed or was cancelled, before the result array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
End Namespace
