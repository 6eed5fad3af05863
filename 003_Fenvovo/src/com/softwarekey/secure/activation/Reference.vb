' A SOAP client for a license activation web service, plus the types it returns. ActivationServer
' reads its endpoint from application settings and shares one flag between its constructor and its
' Url and UseDefaultCredentials setters. That flag lets default credentials that were switched on
' only because the endpoint is on localhost be switched off when the endpoint moves to a remote
' host. ActivateLicense sends seven arguments and blocks until it gets an Activation back. The
' async overloads instead raise ActivateLicenseCompleted through a callback, and the event's
' Result property rethrows any failure before handing back the Activation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.softwarekey.secure.activation
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ActivationServerSoap", [Namespace]:="http://secure.softwarekey.com/solo/webservices/")>  _
    Partial Public Class ActivationServer
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and reused after that; InvokeAsync calls it when the
        ''' response arrives.
        ''' </summary>
        Private ActivateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when a caller set UseDefaultCredentials or the endpoint was remote at construction,
        ''' false when credentials were switched on implicitly for localhost; the Url setter reads
        ''' it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from settings, so another server can be targeted without changing
            ' this code.
            Me.Url = My.MySettings.Default.Fenvovo_com_softwarekey_secure_activation_ActivationServer
            ' Only localhost on a port of 1024 or higher counts, so a localhost endpoint on port
            ' 8080 turns on default credentials and one on port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is set, so later Url changes never clear
                ' credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides, so this logic runs only when Url is set through an
        ''' ActivationServer reference and not through a base-class reference.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are dropped only when all three hold: the old URL is local, the
                ' credentials were implicit, and the new URL is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays false instead of being
                    ' marked explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned last because the check above must see the old URL.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even False, counts as explicit, so later Url changes leave the
                ' credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ActivateLicenseCompleted As ActivateLicenseCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/ActivateLicense", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateLicense(ByVal licenseID As Integer, ByVal password As String, ByVal productID As Integer, ByVal code1 As Integer, ByVal code2 As Integer, ByVal serialNumber As Integer, ByVal requireRegistration As Boolean) As Activation
            ' The arguments are sent in the order of the method's parameter list, so that order
            ' must not change.
            Dim results() As Object = Me.Invoke("ActivateLicense", New Object() {licenseID, password, productID, code1, code2, serialNumber, requireRegistration})
            ' The first element is the SOAP return value, deserialized as Activation.
            Return CType(results(0),Activation)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateLicenseAsync(ByVal licenseID As Integer, ByVal password As String, ByVal productID As Integer, ByVal code1 As Integer, ByVal code2 As Integer, ByVal serialNumber As Integer, ByVal requireRegistration As Boolean)
            ' Passes Nothing as user state, so completions from overlapping calls cannot be told
            ' apart by UserState.
            Me.ActivateLicenseAsync(licenseID, password, productID, code1, code2, serialNumber, requireRegistration, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateLicenseAsync(ByVal licenseID As Integer, ByVal password As String, ByVal productID As Integer, ByVal code1 As Integer, ByVal code2 As Integer, ByVal serialNumber As Integer, ByVal requireRegistration As Boolean, ByVal userState As Object)
            If (Me.ActivateLicenseOperationCompleted Is Nothing) Then
                Me.ActivateLicenseOperationCompleted = AddressOf Me.OnActivateLicenseOperationCompleted
            End If
            ' Returns at once; the base class runs the callback when the call finishes, carrying
            ' the same argument order as the synchronous call.
            Me.InvokeAsync("ActivateLicense", New Object() {licenseID, password, productID, code1, code2, serialNumber, requireRegistration}, Me.ActivateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateLicenseOperationCompleted(ByVal arg As Object)
            ' ActivateLicenseCompletedEvent is the backing field VB creates for the event; when no
            ' handler is attached the result is simply dropped.
            If (Not (Me.ActivateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancellation state are passed on unchanged; they surface only when
                ' a handler reads Result.
                RaiseEvent ActivateLicenseCompleted(Me, New ActivateLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call that was started with the same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so the constructor then marks credentials as
            ' explicit.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws here, so the constructor or the Url setter throws
            ' with it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host is compared case-insensitively, but only the name localhost matches; a
            ' loopback IP address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://secure.softwarekey.com/solo/webservices/")>  _
    Partial Public Class Activation
        
        ''' <summary>
        ''' Filled by XmlSerializer through the public properties below; an element missing from the
        ''' response leaves its field at 0 or Nothing.
        ''' </summary>
        Private errorCodeField As Integer
        
        Private errorMessageField As String
        
        Private productField As String
        
        Private licenseIDField As Integer
        
        Private quantityField As Integer
        
        Private regCode1Field As Integer
        
        Private regCode2Field As Integer
        
        Private licenseUpdateField As String
        
        Private unlocksLeftField As Integer
        
        '''<remarks/>
        Public Property ErrorCode() As Integer
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Product() As String
            Get
                Return Me.productField
            End Get
            Set
                Me.productField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LicenseID() As Integer
            Get
                Return Me.licenseIDField
            End Get
            Set
                Me.licenseIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegCode1() As Integer
            Get
                Return Me.regCode1Field
            End Get
            Set
                Me.regCode1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegCode2() As Integer
            Get
                Return Me.regCode2Field
            End Get
            Set
                Me.regCode2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LicenseUpdate() As String
            Get
                Return Me.licenseUpdateField
            End Get
            Set
                Me.licenseUpdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnlocksLeft() As Integer
            Get
                Return Me.unlocksLeftField
            End Get
            Set
                Me.unlocksLeftField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ActivateLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw result array from the completed call; element 0 is the Activation.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion callback, can create it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Activation
            Get
                ' Throws when the call failed or was cancelled, so reading Result never returns a
                ' partial Activation.
                Me.RaiseExceptionIfNecessary
                ' The same unpacking as the synchronous path, so both paths give the same object.
                Return CType(Me.results(0),Activation)
            End Get
        End Property
    End Class
    
End namespace
