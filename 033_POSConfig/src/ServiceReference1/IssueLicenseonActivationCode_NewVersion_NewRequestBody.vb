' Defines the data-contract body of a request carrying four strings (activation code, company
' name, software type, requested company), filled by either constructor and then serialized.
Option Strict On
Option Explicit On


Namespace ServiceReference1
    
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class IssueLicenseonActivationCode_NewVersion_NewRequestBody
        
        ''' <summary>
        ''' Order numbers the four members 0 to 3, fixing their element sequence; with
        ''' EmitDefaultValue false, a member left Nothing is omitted from the message.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ActivationCode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public CompanyName As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public SoftwareType As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public RequestedCompany As String
        
        ''' <summary>
        ''' Leaves every field Nothing, so nothing is emitted until fields are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me selects each field, which the same-named parameters shadow.
        ''' </summary>
        Public Sub New(ByVal ActivationCode As String, ByVal CompanyName As String, ByVal SoftwareType As String, ByVal RequestedCompany As String)
            MyBase.New
            Me.ActivationCode = ActivationCode
            Me.CompanyName = CompanyName
            Me.SoftwareType = SoftwareType
            Me.RequestedCompany = RequestedCompany
        End Sub
    End Class
    
End Namespace
