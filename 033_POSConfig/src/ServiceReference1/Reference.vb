' Typed SOAP client for a licensing web service: callers pass plain strings and one integer, and
' the client wraps them in request messages, sends them through a WCF channel and returns the
' single string result. GetLicenseVersionV3Soap is the service contract that fixes each
' operation's SOAP action, and GetLicenseVersionV3SoapClient implements it on top of ClientBase,
' which owns the channel and its endpoint settings. Every operation on the client comes in two
' forms. A message-form method forwards a prepared request object to the channel. A flat overload
' builds that request, calls the message form through the contract, and returns the result field
' of the response body. The two body classes define the data contracts for the license-key
' requests, whose fields are written in a fixed order.
Namespace ServiceReference1
    
    ''' <summary>
    ''' Body of the GetLicenseKey2 request message, serialized by DataContractSerializer under the
    ''' tempuri.org namespace; the client's flat GetLicenseKey2 overload fills it field by field.
    ''' DebuggerStepThrough makes the debugger step over its members, and EditorBrowsable Advanced
    ''' can hide it from default IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetLicenseKey2RequestBody
        
        ''' <summary>
        ''' Order fixes each element's position in the serialized body, running 0 through 13 in this
        ''' class, so renumbering or inserting a field changes the layout the service receives.
        ''' EmitDefaultValue false means a field left as Nothing is omitted from the XML entirely
        ''' rather than sent as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BusinessNameForLicense As String
        
        ''' <summary>
        ''' With no Name given, DataMember uses the field name as the XML element name, so renaming
        ''' this field renames the element on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public FirstName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public LastName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Email As String
        
        ''' <summary>
        ''' addressline1 and several later fields keep lower-case names; because element names come
        ''' from field names and XML is case-sensitive, changing only the casing here changes what
        ''' the service receives.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public addressline1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public addressline2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Town As String
        
        ''' <summary>
        ''' country, postcode and phoneno follow the same omit-when-Nothing rule, so an unset value
        ''' is absent from the message rather than sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public country As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public postcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public phoneno As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public comments As String
        
        ''' <summary>
        ''' extensionval has no EmitDefaultValue false, so it is always serialized: with the value 0
        ''' the body still carries an extensionval element holding 0, whereas a string field left as
        ''' Nothing disappears from the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public extensionval As Integer
        
        ''' <summary>
        ''' AppType and OSVERSION take positions 12 and 13, so they are written after the integer
        ''' extensionval even though they are declared as strings like the earlier fields.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public AppType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public OSVERSION As String
        
        ''' <summary>
        ''' Leaves every string field Nothing and extensionval at 0; the client's flat
        ''' GetLicenseKey2 overload uses this constructor and then assigns each field, so any field
        ''' it skipped would be omitted from the message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies all fourteen arguments into the same-named fields; the parameter order matches
        ''' the Order values 0 to 13, so arguments line up positionally with the wire order.
        ''' </summary>
        Public Sub New(ByVal BusinessNameForLicense As String, ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal addressline1 As String, ByVal addressline2 As String, ByVal Town As String, ByVal country As String, ByVal postcode As String, ByVal phoneno As String, ByVal comments As String, ByVal extensionval As Integer, ByVal AppType As String, ByVal OSVERSION As String)
            MyBase.New
            ' Me. is required on every assignment because VB names are case-insensitive and each
            ' parameter shadows its field; without the qualifier the parameter would be assigned
            ' to itself and the field would stay Nothing.
            Me.BusinessNameForLicense = BusinessNameForLicense
            Me.FirstName = FirstName
            Me.LastName = LastName
            Me.Email = Email
            Me.addressline1 = addressline1
            Me.addressline2 = addressline2
            Me.Town = Town
            Me.country = country
            Me.postcode = postcode
            Me.phoneno = phoneno
            Me.comments = comments
            ' The only non-string argument; whatever value is passed, including 0, is sent, since
            ' this field is always emitted.
            Me.extensionval = extensionval
            Me.AppType = AppType
            Me.OSVERSION = OSVERSION
        End Sub
    End Class
    
    ''' <summary>
    ''' Same fields and Order values as GetLicenseKey2RequestBody, plus RequestedCompany at position
    ''' 14; it is the body of the GetLicenseKey2_New operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class GetLicenseKey2_NewRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public BusinessNameForLicense As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public FirstName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public LastName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Email As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public addressline1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public addressline2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Town As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public country As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public postcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public phoneno As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public comments As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=11)>  _
        Public extensionval As Integer
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public AppType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public OSVERSION As String
        
        ''' <summary>
        ''' RequestedCompany is last in Order, so it is written after OSVERSION. If it is Nothing
        ''' the element is dropped, and the serialized fields then match GetLicenseKey2RequestBody
        ''' element for element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public RequestedCompany As String
        
        ''' <summary>
        ''' Starts with all strings Nothing and extensionval at 0; GetLicenseKey2_New on the client
        ''' builds the body this way and then assigns the fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fifteen-argument form: the same positional mapping as the fourteen-argument body
        ''' constructor, with RequestedCompany as the final argument.
        ''' </summary>
        Public Sub New(ByVal BusinessNameForLicense As String, ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal addressline1 As String, ByVal addressline2 As String, ByVal Town As String, ByVal country As String, ByVal postcode As String, ByVal phoneno As String, ByVal comments As String, ByVal extensionval As Integer, ByVal AppType As String, ByVal OSVERSION As String, ByVal RequestedCompany As String)
            MyBase.New
            Me.BusinessNameForLicense = BusinessNameForLicense
            Me.FirstName = FirstName
            Me.LastName = LastName
            Me.Email = Email
            Me.addressline1 = addressline1
            Me.addressline2 = addressline2
            Me.Town = Town
            Me.country = country
            Me.postcode = postcode
            Me.phoneno = phoneno
            Me.comments = comments
            Me.extensionval = extensionval
            Me.AppType = AppType
            Me.OSVERSION = OSVERSION
            ' Me. is needed here for the same reason as the other assignments: each parameter
            ' shadows the field of the same name.
            Me.RequestedCompany = RequestedCompany
        End Sub
    End Class

    ''' <summary>
    ''' The proxy gets its Channel and endpoint handling from ClientBase(Of GetLicenseVersionV3Soap)
    ''' and implements the contract, so each operation can be called either with a prepared request
    ''' message or with flat arguments. An instance opens its channel on first use and keeps it
    ''' until the caller closes or aborts the client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetLicenseVersionV3SoapClient
        Inherits System.ServiceModel.ClientBase(Of POSConfig.ServiceReference1.GetLicenseVersionV3Soap)
        Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap
        
        ''' <summary>
        ''' Looks up the endpoint whose contract is ServiceReference1.GetLicenseVersionV3Soap in the
        ''' application configuration; ClientBase throws if no such endpoint exists or if more than
        ''' one matches without a name.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the endpoint element with this name from configuration, which is needed when the
        ''' configuration lists several endpoints for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes the binding from the named configuration endpoint but replaces its address with
        ''' the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous constructor, except the replacement address is already an
        ''' EndpointAddress instead of a string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes both binding and address from code, so no endpoint section is needed in
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-form operation: hands the whole request to the channel, which serializes it,
        ''' sends it with the CheckEmailValidity action and deserializes the reply. Communication
        ''' failures, timeouts and SOAP faults reach the caller as exceptions thrown from this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CheckEmailValidity(ByVal request As POSConfig.ServiceReference1.CheckEmailValidityRequest) As POSConfig.ServiceReference1.CheckEmailValidityResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.CheckEmailValidity
            ' MyBase.Channel is built from the endpoint fixed at construction; later operations on
            ' the same instance reuse it.
            Return MyBase.Channel.CheckEmailValidity(request)
        End Function
        
        ''' <summary>
        ''' Flat overload: it builds the request wrapper and body, sends them through the
        ''' message-form method above, and unwraps the result. For example, CheckEmailValidity(e, t)
        ''' sends a body with Email = e and softwareType = t and returns only
        ''' CheckEmailValidityResult from the reply.
        ''' </summary>
        Public Function CheckEmailValidity(ByVal Email As String, ByVal softwareType As String) As String
            Dim inValue As POSConfig.ServiceReference1.CheckEmailValidityRequest = New POSConfig.ServiceReference1.CheckEmailValidityRequest()
            ' The wrapper does not create its body here, so it is assigned explicitly before any
            ' field is set.
            inValue.Body = New POSConfig.ServiceReference1.CheckEmailValidityRequestBody()
            inValue.Body.Email = Email
            inValue.Body.softwareType = softwareType
            ' Casting Me to the contract interface makes the call resolve to the interface member,
            ' which is the channel-forwarding overload, not this string overload.
            Dim retVal As POSConfig.ServiceReference1.CheckEmailValidityResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).CheckEmailValidity(inValue)
            ' The response wrapper is discarded, and the caller receives only the result string
            ' from its body.
            Return retVal.Body.CheckEmailValidityResult
        End Function
        
        ''' <summary>
        ''' Same forwarding as CheckEmailValidity but under the CheckEmailValidity_New action, with
        ''' its own request and response types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CheckEmailValidity_New(ByVal request As POSConfig.ServiceReference1.CheckEmailValidity_NewRequest) As POSConfig.ServiceReference1.CheckEmailValidity_NewResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.CheckEmailValidity_New
            Return MyBase.Channel.CheckEmailValidity_New(request)
        End Function
        
        Public Function CheckEmailValidity_New(ByVal Email As String, ByVal softwareType As String, ByVal RequestedCompany As String) As String
            Dim inValue As POSConfig.ServiceReference1.CheckEmailValidity_NewRequest = New POSConfig.ServiceReference1.CheckEmailValidity_NewRequest()
            inValue.Body = New POSConfig.ServiceReference1.CheckEmailValidity_NewRequestBody()
            inValue.Body.Email = Email
            inValue.Body.softwareType = softwareType
            ' RequestedCompany is the third body field, which the older CheckEmailValidity
            ' overload never sets; a Nothing argument is passed through unchanged.
            inValue.Body.RequestedCompany = RequestedCompany
            Dim retVal As POSConfig.ServiceReference1.CheckEmailValidity_NewResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).CheckEmailValidity_New(inValue)
            Return retVal.Body.CheckEmailValidity_NewResult
        End Function
        
        ''' <summary>
        ''' Forwards the activation-code request under the RequestForActivationCode action.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RequestForActivationCode(ByVal request As POSConfig.ServiceReference1.RequestForActivationCodeRequest) As POSConfig.ServiceReference1.RequestForActivationCodeResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.RequestForActivationCode
            Return MyBase.Channel.RequestForActivationCode(request)
        End Function
        
        ''' <summary>
        ''' Takes the same six arguments as MailRequest_ActivationCode plus fbtoken, each copied
        ''' into the body field of the same name before sending.
        ''' </summary>
        Public Function RequestForActivationCode(ByVal BusinessName As String, ByVal CustomerName As String, ByVal Email As String, ByVal MobileNumber As String, ByVal Country As String, ByVal SoftwareType As String, ByVal fbtoken As String) As String
            Dim inValue As POSConfig.ServiceReference1.RequestForActivationCodeRequest = New POSConfig.ServiceReference1.RequestForActivationCodeRequest()
            inValue.Body = New POSConfig.ServiceReference1.RequestForActivationCodeRequestBody()
            inValue.Body.BusinessName = BusinessName
            inValue.Body.CustomerName = CustomerName
            inValue.Body.Email = Email
            inValue.Body.MobileNumber = MobileNumber
            inValue.Body.Country = Country
            inValue.Body.SoftwareType = SoftwareType
            ' fbtoken is copied exactly as received, with no checks or changes in this method.
            inValue.Body.fbtoken = fbtoken
            Dim retVal As POSConfig.ServiceReference1.RequestForActivationCodeResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).RequestForActivationCode(inValue)
            Return retVal.Body.RequestForActivationCodeResult
        End Function
        
        ''' <summary>
        ''' Forwards the reseller-code check under its own action; the request carries only the
        ''' activation code and software type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CheckforValidResellerCode(ByVal request As POSConfig.ServiceReference1.CheckforValidResellerCodeRequest) As POSConfig.ServiceReference1.CheckforValidResellerCodeResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.CheckforValidResellerCode
            Return MyBase.Channel.CheckforValidResellerCode(request)
        End Function
        
        ''' <summary>
        ''' Sends ActivationCode and SoftwareType unchanged and returns the service's answer as a
        ''' raw string; any meaning of that string is left to the caller.
        ''' </summary>
        Public Function CheckforValidResellerCode(ByVal ActivationCode As String, ByVal SoftwareType As String) As String
            Dim inValue As POSConfig.ServiceReference1.CheckforValidResellerCodeRequest = New POSConfig.ServiceReference1.CheckforValidResellerCodeRequest()
            inValue.Body = New POSConfig.ServiceReference1.CheckforValidResellerCodeRequestBody()
            inValue.Body.ActivationCode = ActivationCode
            inValue.Body.SoftwareType = SoftwareType
            Dim retVal As POSConfig.ServiceReference1.CheckforValidResellerCodeResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).CheckforValidResellerCode(inValue)
            Return retVal.Body.CheckforValidResellerCodeResult
        End Function
        
        ''' <summary>
        ''' Same two-field request shape as CheckforValidResellerCode, but sent under the
        ''' IssueLicenseonActivationCode action, so the service handles it as a different operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IssueLicenseonActivationCode(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCodeResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.IssueLicenseonActivationCode
            Return MyBase.Channel.IssueLicenseonActivationCode(request)
        End Function
        
        ''' <summary>
        ''' Returns CheckforValidResellerCode's counterpart result,
        ''' IssueLicenseonActivationCodeResult, taken from the response body as a plain string.
        ''' </summary>
        Public Function IssueLicenseonActivationCode(ByVal ActivationCode As String, ByVal SoftwareType As String) As String
            Dim inValue As POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequest = New POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequest()
            inValue.Body = New POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequestBody()
            inValue.Body.ActivationCode = ActivationCode
            inValue.Body.SoftwareType = SoftwareType
            Dim retVal As POSConfig.ServiceReference1.IssueLicenseonActivationCodeResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).IssueLicenseonActivationCode(inValue)
            Return retVal.Body.IssueLicenseonActivationCodeResult
        End Function
        
        ''' <summary>
        ''' Forwards under the IssueLicenseonActivationCode_NewVersion action.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IssueLicenseonActivationCode_NewVersion(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.IssueLicenseonActivationCode_NewVersion
            Return MyBase.Channel.IssueLicenseonActivationCode_NewVersion(request)
        End Function
        
        ''' <summary>
        ''' Takes CompanyName in place of the SoftwareType argument used by
        ''' IssueLicenseonActivationCode; the two strings are the only body fields this method sets.
        ''' </summary>
        Public Function IssueLicenseonActivationCode_NewVersion(ByVal ActivationCode As String, ByVal CompanyName As String) As String
            Dim inValue As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequest = New POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequest()
            inValue.Body = New POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequestBody()
            inValue.Body.ActivationCode = ActivationCode
            inValue.Body.CompanyName = CompanyName
            Dim retVal As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).IssueLicenseonActivationCode_NewVersion(inValue)
            Return retVal.Body.IssueLicenseonActivationCode_NewVersionResult
        End Function
        
        ''' <summary>
        ''' Forwards under the IssueLicenseonActivationCode_NewVersion_New action.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IssueLicenseonActivationCode_NewVersion_New(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.IssueLicenseonActivationCode_NewVersion_New
            Return MyBase.Channel.IssueLicenseonActivationCode_NewVersion_New(request)
        End Function
        
        ''' <summary>
        ''' Combines the earlier issue-license variants: ActivationCode, CompanyName and
        ''' SoftwareType, plus RequestedCompany, for four body fields in total.
        ''' </summary>
        Public Function IssueLicenseonActivationCode_NewVersion_New(ByVal ActivationCode As String, ByVal CompanyName As String, ByVal SoftwareType As String, ByVal RequestedCompany As String) As String
            Dim inValue As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequest = New POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequest()
            inValue.Body = New POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequestBody()
            inValue.Body.ActivationCode = ActivationCode
            inValue.Body.CompanyName = CompanyName
            inValue.Body.SoftwareType = SoftwareType
            inValue.Body.RequestedCompany = RequestedCompany
            Dim retVal As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).IssueLicenseonActivationCode_NewVersion_New(inValue)
            Return retVal.Body.IssueLicenseonActivationCode_NewVersion_NewResult
        End Function
        
        ''' <summary>
        ''' Forwards under the MailRequest_ActivationCode action.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MailRequest_ActivationCode(ByVal request As POSConfig.ServiceReference1.MailRequest_ActivationCodeRequest) As POSConfig.ServiceReference1.MailRequest_ActivationCodeResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.MailRequest_ActivationCode
            Return MyBase.Channel.MailRequest_ActivationCode(request)
        End Function
        
        ''' <summary>
        ''' Copies six strings into the body. It differs from RequestForActivationCode only in
        ''' having no fbtoken argument and in using a different action.
        ''' </summary>
        Public Function MailRequest_ActivationCode(ByVal BusinessName As String, ByVal CustomerName As String, ByVal Email As String, ByVal MobileNumber As String, ByVal Country As String, ByVal SoftwareType As String) As String
            Dim inValue As POSConfig.ServiceReference1.MailRequest_ActivationCodeRequest = New POSConfig.ServiceReference1.MailRequest_ActivationCodeRequest()
            inValue.Body = New POSConfig.ServiceReference1.MailRequest_ActivationCodeRequestBody()
            inValue.Body.BusinessName = BusinessName
            inValue.Body.CustomerName = CustomerName
            inValue.Body.Email = Email
            inValue.Body.MobileNumber = MobileNumber
            inValue.Body.Country = Country
            inValue.Body.SoftwareType = SoftwareType
            Dim retVal As POSConfig.ServiceReference1.MailRequest_ActivationCodeResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).MailRequest_ActivationCode(inValue)
            Return retVal.Body.MailRequest_ActivationCodeResult
        End Function
        
        ''' <summary>
        ''' Forwards under the MailRequest_ActivationCode_New action.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MailRequest_ActivationCode_New(ByVal request As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequest) As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.MailRequest_ActivationCode_New
            Return MyBase.Channel.MailRequest_ActivationCode_New(request)
        End Function
        
        ''' <summary>
        ''' Same six fields as MailRequest_ActivationCode, with RequestedCompany added as a seventh.
        ''' </summary>
        Public Function MailRequest_ActivationCode_New(ByVal BusinessName As String, ByVal CustomerName As String, ByVal Email As String, ByVal MobileNumber As String, ByVal Country As String, ByVal SoftwareType As String, ByVal RequestedCompany As String) As String
            Dim inValue As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequest = New POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequest()
            inValue.Body = New POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequestBody()
            inValue.Body.BusinessName = BusinessName
            inValue.Body.CustomerName = CustomerName
            inValue.Body.Email = Email
            inValue.Body.MobileNumber = MobileNumber
            inValue.Body.Country = Country
            inValue.Body.SoftwareType = SoftwareType
            inValue.Body.RequestedCompany = RequestedCompany
            Dim retVal As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).MailRequest_ActivationCode_New(inValue)
            Return retVal.Body.MailRequest_ActivationCode_NewResult
        End Function
        
        ''' <summary>
        ''' Forwards the license-key request, whose body is the GetLicenseKey2RequestBody class
        ''' defined in this file.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetLicenseKey2(ByVal request As POSConfig.ServiceReference1.GetLicenseKey2Request) As POSConfig.ServiceReference1.GetLicenseKey2Response Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.GetLicenseKey2
            Return MyBase.Channel.GetLicenseKey2(request)
        End Function
        
        ''' <summary>
        ''' Builds GetLicenseKey2RequestBody with the parameterless constructor and assigns all
        ''' fourteen fields. The result is equivalent to using the fourteen-argument constructor,
        ''' since each argument ends up in the field of the same name.
        ''' </summary>
        Public Function GetLicenseKey2(ByVal BusinessNameForLicense As String, ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal addressline1 As String, ByVal addressline2 As String, ByVal Town As String, ByVal country As String, ByVal postcode As String, ByVal phoneno As String, ByVal comments As String, ByVal extensionval As Integer, ByVal AppType As String, ByVal OSVERSION As String) As String
            Dim inValue As POSConfig.ServiceReference1.GetLicenseKey2Request = New POSConfig.ServiceReference1.GetLicenseKey2Request()
            inValue.Body = New POSConfig.ServiceReference1.GetLicenseKey2RequestBody()
            inValue.Body.BusinessNameForLicense = BusinessNameForLicense
            inValue.Body.FirstName = FirstName
            inValue.Body.LastName = LastName
            inValue.Body.Email = Email
            inValue.Body.addressline1 = addressline1
            inValue.Body.addressline2 = addressline2
            inValue.Body.Town = Town
            inValue.Body.country = country
            inValue.Body.postcode = postcode
            inValue.Body.phoneno = phoneno
            inValue.Body.comments = comments
            ' extensionval is always written to the message, so 0 here reaches the service as an
            ' explicit value rather than as a missing element.
            inValue.Body.extensionval = extensionval
            inValue.Body.AppType = AppType
            inValue.Body.OSVERSION = OSVERSION
            ' The call goes through the contract interface, as in the other flat overloads, so the
            ' message-form GetLicenseKey2 above performs the send.
            Dim retVal As POSConfig.ServiceReference1.GetLicenseKey2Response = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).GetLicenseKey2(inValue)
            Return retVal.Body.GetLicenseKey2Result
        End Function
        
        ''' <summary>
        ''' Forwards the extended license-key request, whose body is GetLicenseKey2_NewRequestBody.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetLicenseKey2_New(ByVal request As POSConfig.ServiceReference1.GetLicenseKey2_NewRequest) As POSConfig.ServiceReference1.GetLicenseKey2_NewResponse Implements POSConfig.ServiceReference1.GetLicenseVersionV3Soap.GetLicenseKey2_New
            Return MyBase.Channel.GetLicenseKey2_New(request)
        End Function
        
        ''' <summary>
        ''' Takes the same fourteen arguments as GetLicenseKey2 plus RequestedCompany, in the same
        ''' order as the body's Order values.
        ''' </summary>
        Public Function GetLicenseKey2_New(ByVal BusinessNameForLicense As String, ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal addressline1 As String, ByVal addressline2 As String, ByVal Town As String, ByVal country As String, ByVal postcode As String, ByVal phoneno As String, ByVal comments As String, ByVal extensionval As Integer, ByVal AppType As String, ByVal OSVERSION As String, ByVal RequestedCompany As String) As String
            Dim inValue As POSConfig.ServiceReference1.GetLicenseKey2_NewRequest = New POSConfig.ServiceReference1.GetLicenseKey2_NewRequest()
            inValue.Body = New POSConfig.ServiceReference1.GetLicenseKey2_NewRequestBody()
            inValue.Body.BusinessNameForLicense = BusinessNameForLicense
            inValue.Body.FirstName = FirstName
            inValue.Body.LastName = LastName
            inValue.Body.Email = Email
            inValue.Body.addressline1 = addressline1
            inValue.Body.addressline2 = addressline2
            inValue.Body.Town = Town
            inValue.Body.country = country
            inValue.Body.postcode = postcode
            inValue.Body.phoneno = phoneno
            inValue.Body.comments = comments
            inValue.Body.extensionval = extensionval
            inValue.Body.AppType = AppType
            inValue.Body.OSVERSION = OSVERSION
            ' If RequestedCompany is Nothing, EmitDefaultValue false drops the element, so the
            ' body carries only the fourteen fields GetLicenseKey2 sends, although it is still
            ' sent under the GetLicenseKey2_New action.
            inValue.Body.RequestedCompany = RequestedCompany
            Dim retVal As POSConfig.ServiceReference1.GetLicenseKey2_NewResponse = CType(Me, POSConfig.ServiceReference1.GetLicenseVersionV3Soap).GetLicenseKey2_New(inValue)
            Return retVal.Body.GetLicenseKey2_NewResult
        End Function
    End Class
    
    ''' <summary>
    ''' Service contract shared by the client and its channel. ConfigurationName is the value that
    ''' configuration endpoint elements must give as their contract for the configuration-based
    ''' client constructors to find them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ServiceReference1.GetLicenseVersionV3Soap")>  _
    Public Interface GetLicenseVersionV3Soap
        
        ''' <summary>
        ''' Action is the SOAP action header sent with the request, which the service uses to pick
        ''' the operation; ReplyAction "*" lets the channel accept a reply carrying any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckEmailValidity", ReplyAction:="*")>  _
        Function CheckEmailValidity(ByVal request As POSConfig.ServiceReference1.CheckEmailValidityRequest) As POSConfig.ServiceReference1.CheckEmailValidityResponse
        
        ''' <summary>
        ''' Each Action is the tempuri.org namespace followed by the operation name, so renaming a
        ''' method here without changing its Action leaves the wire name unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckEmailValidity_New", ReplyAction:="*")>  _
        Function CheckEmailValidity_New(ByVal request As POSConfig.ServiceReference1.CheckEmailValidity_NewRequest) As POSConfig.ServiceReference1.CheckEmailValidity_NewResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RequestForActivationCode", ReplyAction:="*")>  _
        Function RequestForActivationCode(ByVal request As POSConfig.ServiceReference1.RequestForActivationCodeRequest) As POSConfig.ServiceReference1.RequestForActivationCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckforValidResellerCode", ReplyAction:="*")>  _
        Function CheckforValidResellerCode(ByVal request As POSConfig.ServiceReference1.CheckforValidResellerCodeRequest) As POSConfig.ServiceReference1.CheckforValidResellerCodeResponse
        
        ''' <summary>
        ''' IssueLicenseonActivationCode and CheckforValidResellerCode differ on the wire only in
        ''' their Action value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IssueLicenseonActivationCode", ReplyAction:="*")>  _
        Function IssueLicenseonActivationCode(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IssueLicenseonActivationCode_NewVersion", ReplyAction:="*")>  _
        Function IssueLicenseonActivationCode_NewVersion(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IssueLicenseonActivationCode_NewVersion_New", ReplyAction:="*")>  _
        Function IssueLicenseonActivationCode_NewVersion_New(ByVal request As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequest) As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewResponse
        
        ''' <summary>
        ''' The MailRequest operations follow the same message-in, message-out pattern as every
        ''' other operation in this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MailRequest_ActivationCode", ReplyAction:="*")>  _
        Function MailRequest_ActivationCode(ByVal request As POSConfig.ServiceReference1.MailRequest_ActivationCodeRequest) As POSConfig.ServiceReference1.MailRequest_ActivationCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MailRequest_ActivationCode_New", ReplyAction:="*")>  _
        Function MailRequest_ActivationCode_New(ByVal request As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequest) As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewResponse
        
        ''' <summary>
        ''' Operation whose request body is GetLicenseKey2RequestBody; element order in the message
        ''' follows that class's Order values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetLicenseKey2", ReplyAction:="*")>  _
        Function GetLicenseKey2(ByVal request As POSConfig.ServiceReference1.GetLicenseKey2Request) As POSConfig.ServiceReference1.GetLicenseKey2Response
        
        ''' <summary>
        ''' The extended form of GetLicenseKey2, with RequestedCompany added as the final body
        ''' element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetLicenseKey2_New", ReplyAction:="*")>  _
        Function GetLicenseKey2_New(ByVal request As POSConfig.ServiceReference1.GetLicenseKey2_NewRequest) As POSConfig.ServiceReference1.GetLicenseKey2_NewResponse
    End Interface
End Namespace
