' Message contracts of the ServiceReference1 client (request/response wrappers and the bodies Reference.vb
' does not hold), in the form the service reference generator gives them.
Option Strict On
Option Explicit On

Namespace ServiceReference1

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckEmailValidityRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckEmailValidity", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckEmailValidityRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckEmailValidityRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckEmailValidityRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public Email As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public softwareType As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckEmailValidityResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckEmailValidityResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckEmailValidityResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckEmailValidityResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckEmailValidityResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public CheckEmailValidityResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckEmailValidity_NewRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckEmailValidity_New", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckEmailValidity_NewRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckEmailValidity_NewRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckEmailValidity_NewRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public Email As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public softwareType As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>  _
        Public RequestedCompany As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckEmailValidity_NewResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckEmailValidity_NewResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckEmailValidity_NewResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckEmailValidity_NewResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckEmailValidity_NewResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public CheckEmailValidity_NewResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class RequestForActivationCodeRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RequestForActivationCode", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.RequestForActivationCodeRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.RequestForActivationCodeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RequestForActivationCodeRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public BusinessName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public CustomerName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>  _
        Public Email As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>  _
        Public MobileNumber As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>  _
        Public Country As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=5)>  _
        Public SoftwareType As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=6)>  _
        Public fbtoken As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class RequestForActivationCodeResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RequestForActivationCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.RequestForActivationCodeResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.RequestForActivationCodeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RequestForActivationCodeResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public RequestForActivationCodeResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckforValidResellerCodeRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckforValidResellerCode", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckforValidResellerCodeRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckforValidResellerCodeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckforValidResellerCodeRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public ActivationCode As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public SoftwareType As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class CheckforValidResellerCodeResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckforValidResellerCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.CheckforValidResellerCodeResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.CheckforValidResellerCodeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CheckforValidResellerCodeResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public CheckforValidResellerCodeResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCodeRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCode", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCodeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCodeRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public ActivationCode As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public SoftwareType As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCodeResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCodeResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCodeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCodeResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public IssueLicenseonActivationCodeResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCode_NewVersionRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCode_NewVersion", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCode_NewVersionRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public ActivationCode As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public CompanyName As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCode_NewVersionResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCode_NewVersionResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersionResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCode_NewVersionResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public IssueLicenseonActivationCode_NewVersionResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCode_NewVersion_NewRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCode_NewVersion_New", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class IssueLicenseonActivationCode_NewVersion_NewResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IssueLicenseonActivationCode_NewVersion_NewResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.IssueLicenseonActivationCode_NewVersion_NewResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCode_NewVersion_NewResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public IssueLicenseonActivationCode_NewVersion_NewResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class MailRequest_ActivationCodeRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="MailRequest_ActivationCode", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.MailRequest_ActivationCodeRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.MailRequest_ActivationCodeRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MailRequest_ActivationCodeRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public BusinessName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public CustomerName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>  _
        Public Email As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>  _
        Public MobileNumber As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>  _
        Public Country As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=5)>  _
        Public SoftwareType As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class MailRequest_ActivationCodeResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="MailRequest_ActivationCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.MailRequest_ActivationCodeResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.MailRequest_ActivationCodeResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MailRequest_ActivationCodeResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public MailRequest_ActivationCodeResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class MailRequest_ActivationCode_NewRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="MailRequest_ActivationCode_New", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MailRequest_ActivationCode_NewRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public BusinessName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=1)>  _
        Public CustomerName As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=2)>  _
        Public Email As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=3)>  _
        Public MobileNumber As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=4)>  _
        Public Country As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=5)>  _
        Public SoftwareType As String
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=6)>  _
        Public RequestedCompany As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class MailRequest_ActivationCode_NewResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="MailRequest_ActivationCode_NewResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.MailRequest_ActivationCode_NewResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MailRequest_ActivationCode_NewResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public MailRequest_ActivationCode_NewResult As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class GetLicenseKey2Request
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseKey2", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.GetLicenseKey2RequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.GetLicenseKey2RequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class GetLicenseKey2Response
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseKey2Response", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.GetLicenseKey2ResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.GetLicenseKey2ResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetLicenseKey2ResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public GetLicenseKey2Result As String
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class GetLicenseKey2_NewRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseKey2_New", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.GetLicenseKey2_NewRequestBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.GetLicenseKey2_NewRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>  _
    Public Class GetLicenseKey2_NewResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseKey2_NewResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As POSConfig.ServiceReference1.GetLicenseKey2_NewResponseBody
        Public Sub New()
            MyBase.New
        End Sub
        Public Sub New(ByVal Body As POSConfig.ServiceReference1.GetLicenseKey2_NewResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetLicenseKey2_NewResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)>  _
        Public GetLicenseKey2_NewResult As String
    End Class

End Namespace
