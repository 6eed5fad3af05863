' Declares part of a SOAP client class for a license activation service. ActivateLicense posts an
' XML node as its one wrapped parameter and returns the reply node, while a completion event and
' its handler delegate are declared for asynchronous use.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.softwarekey.secure.activation
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LicenseActivationServiceSoap", [Namespace]:="http://secure.softwarekey.com/webservices/activation"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(System.Object())),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LicenseActivationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Handlers receive ActivateLicenseCompletedEventArgs, whose type is declared outside this
        ''' namespace block.
        ''' </summary>
        Public Event ActivateLicenseCompleted As ActivateLicenseCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/webservices/activation/ActivateLicense", RequestNamespace:="http://secure.softwarekey.com/webservices/activation", ResponseNamespace:="http://secure.softwarekey.com/webservices/activation", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicense(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("ActivationResponse", IsNullable:=true)> System.Xml.XmlNode
            ' Blocks until the reply arrives, and faults come back as exceptions from Invoke. A
            ' nil ActivationResponse element casts to Nothing.
            Dim results() As Object = Me.Invoke("ActivateLicense", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateLicenseAsync(ByVal xml As System.Xml.XmlNode)
            ' Forwards to the two-argument overload with Nothing as userState.
            Me.ActivateLicenseAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateLicenseAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub ActivateLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateLicenseCompletedEventArgs)
End Namespace
