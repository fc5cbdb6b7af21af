Option Strict Off
Option Explicit On

Imports System.ServiceModel

Namespace SPR

    ''' <summary>
    ''' WCF client of the activation/stop service's GetActivationDtls, which LicenseDetails calls.
    ''' The endpoint comes from the ObsatiaSprSoap entry of system.serviceModel in the .exe.config.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="http://tempuri.org/", ConfigurationName:="SPR.ObsatiaSprSoap")> _
    Public Interface ObsatiaSprSoap

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetActivationDtls", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetActivationDtls(ByVal CompanyName As String, ByVal PostCode As String) As System.Data.DataSet
    End Interface

    Partial Public Class ObsatiaSprSoapClient
        Inherits System.ServiceModel.ClientBase(Of SPR.ObsatiaSprSoap)
        Implements SPR.ObsatiaSprSoap

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Function GetActivationDtls(ByVal CompanyName As String, ByVal PostCode As String) As System.Data.DataSet Implements SPR.ObsatiaSprSoap.GetActivationDtls
            Return MyBase.Channel.GetActivationDtls(CompanyName, PostCode)
        End Function
    End Class
End Namespace
