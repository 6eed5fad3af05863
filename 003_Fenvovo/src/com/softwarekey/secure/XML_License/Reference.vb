' Wraps a SOAP license and registration web service in a client class that sends and receives raw
' XML nodes, with one event-argument class and one handler delegate per operation. Each operation
' has a blocking form that calls Invoke and casts the first result to an XmlNode. Its Async form
' calls InvokeAsync with a callback delegate created on first use, and that callback copies the
' InvokeCompletedEventArgs into the typed arguments and raises the matching Completed event. The
' constructor reads the endpoint address from application settings. The Url and
' UseDefaultCredentials properties share a flag that decides whether default credentials, switched
' on for a local address, are switched off again when the address moves elsewhere.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.softwarekey.secure.XML_License
    
    ''' <summary>
    ''' The binding name and namespace here, and the SOAP action and request and response namespaces
    ''' on each method, must match the service description, or the server will not recognise the
    ''' calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="XmlLicenseServiceSoap", [Namespace]:="http://secure.softwarekey.com/solo/webservices/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class XmlLicenseService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These six fields hold one InvokeAsync callback per operation. Each is created on the
        ''' first async call of its operation and then reused for the life of the proxy.
        ''' </summary>
        Private UpdateCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InfoCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidateRegistrationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateRegistrationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local address. While it is False, the Url setter may switch default credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowing Url property. The base Url is still empty here, so
            ' IsLocalFileSystemWebService returns False for the old value and the setter leaves
            ' credentials alone.
            Me.Url = My.MySettings.Default.Fenvovo_com_softwarekey_secure_XML_License_XmlLicenseService
            ' A localhost address on port 1024 or above gets the current user's default
            ' credentials. Any other address marks the credential choice as explicit, so the Url
            ' setter never touches it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the line above, because the UseDefaultCredentials setter has
                ' just set this flag to True. Leaving it False lets a later move to a remote Url
                ' undo the default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can also reset credentials. Code that
        ''' holds the proxy as SoapHttpClientProtocol calls the base property and skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' address is local, the caller never chose credentials, and the new address is not
                ' local. For example, moving from localhost port 8080 to a remote host turns them
                ' off, while moving from localhost port 8080 to localhost port 9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even of the current value, marks the choice as
        ''' explicit. After that, the Url setter never overrides it.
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
        ''' Each Completed event is raised only by the callback of the matching Async call, never by
        ''' the blocking methods.
        ''' </summary>
        Public Event UpdateCheckCompleted As UpdateCheckCompletedEventHandler
        
        Public Event InfoCheckCompleted As InfoCheckCompletedEventHandler
        
        Public Event ValidateRegistrationCompleted As ValidateRegistrationCompletedEventHandler
        
        Public Event RegisterCompleted As RegisterCompletedEventHandler
        
        Public Event UpdateRegistrationCompleted As UpdateRegistrationCompletedEventHandler
        
        Public Event AddCompleted As AddCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/UpdateCheck", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateCheck(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("licenseCache", IsNullable:=true)> System.Xml.XmlNode
            ' Sends the node as the single wrapped parameter and blocks until the reply arrives.
            ' SOAP faults and transport failures come back as exceptions from Invoke. The
            ' licenseCache response element is nullable, so an element marked nil casts to
            ' Nothing.
            Dim results() As Object = Me.Invoke("UpdateCheck", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCheckAsync(ByVal xml As System.Xml.XmlNode)
            ' Passes Nothing as userState, so the Completed event carries no token to tell
            ' overlapping calls apart.
            Me.UpdateCheckAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCheckAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback is created once and cached. InvokeAsync calls it when the reply
            ' arrives, when the call fails, or when it is cancelled.
            If (Me.UpdateCheckOperationCompleted Is Nothing) Then
                Me.UpdateCheckOperationCompleted = AddressOf Me.OnUpdateCheckOperationCompleted
            End If
            ' userState travels with the request and returns in the event arguments. It is also
            ' the key that CancelAsync uses to pick which pending call to stop.
            Me.InvokeAsync("UpdateCheck", New Object() {xml}, Me.UpdateCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateCheckOperationCompleted(ByVal arg As Object)
            ' If nobody has subscribed to UpdateCheckCompleted, the outcome is dropped without
            ' building event arguments. UpdateCheckCompletedEvent is the backing field that the
            ' language creates for the event.
            If (Not (Me.UpdateCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results and Error are passed through unread, so a failure is not thrown here but
                ' later, when a handler reads Result.
                RaiseEvent UpdateCheckCompleted(Me, New UpdateCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/InfoCheck", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InfoCheck(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("licenseCache", IsNullable:=true)> System.Xml.XmlNode
            ' Same wrapped request shape as UpdateCheck, and the reply is also the nullable
            ' licenseCache element.
            Dim results() As Object = Me.Invoke("InfoCheck", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InfoCheckAsync(ByVal xml As System.Xml.XmlNode)
            Me.InfoCheckAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InfoCheckAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            ' Same lazy callback set-up as UpdateCheckAsync, using this operation's own field.
            If (Me.InfoCheckOperationCompleted Is Nothing) Then
                Me.InfoCheckOperationCompleted = AddressOf Me.OnInfoCheckOperationCompleted
            End If
            Me.InvokeAsync("InfoCheck", New Object() {xml}, Me.InfoCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnInfoCheckOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event arguments are built and the outcome is discarded.
            If (Not (Me.InfoCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InfoCheckCompleted(Me, New InfoCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/ValidateRegistration", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateRegistration(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' The response attribute names no element, so the reply is read from the method's
            ' default result element. A nil result casts to Nothing.
            Dim results() As Object = Me.Invoke("ValidateRegistration", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateRegistrationAsync(ByVal xml As System.Xml.XmlNode)
            Me.ValidateRegistrationAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateRegistrationAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ValidateRegistrationOperationCompleted Is Nothing) Then
                Me.ValidateRegistrationOperationCompleted = AddressOf Me.OnValidateRegistrationOperationCompleted
            End If
            ' The SOAP method name passed here must match the one in the SoapDocumentMethod
            ' attribute, or the request is built for the wrong operation.
            Me.InvokeAsync("ValidateRegistration", New Object() {xml}, Me.ValidateRegistrationOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateRegistrationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateRegistrationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ValidateRegistrationCompleted(Me, New ValidateRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/Register", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("registerInfo", IsNullable:=true)> System.Xml.XmlNode
            ' Reply is the nullable registerInfo element, the same element that UpdateRegistration
            ' and Add return.
            Dim results() As Object = Me.Invoke("Register", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegisterAsync(ByVal xml As System.Xml.XmlNode)
            Me.RegisterAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegisterAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.RegisterOperationCompleted Is Nothing) Then
                Me.RegisterOperationCompleted = AddressOf Me.OnRegisterOperationCompleted
            End If
            ' Completion is reported through OnRegisterOperationCompleted and the
            ' RegisterCompleted event.
            Me.InvokeAsync("Register", New Object() {xml}, Me.RegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/UpdateRegistration", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateRegistration(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("registerInfo", IsNullable:=true)> System.Xml.XmlNode
            ' Blocks like Register and returns the same registerInfo element, or Nothing when it
            ' is nil.
            Dim results() As Object = Me.Invoke("UpdateRegistration", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateRegistrationAsync(ByVal xml As System.Xml.XmlNode)
            Me.UpdateRegistrationAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateRegistrationAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.UpdateRegistrationOperationCompleted Is Nothing) Then
                Me.UpdateRegistrationOperationCompleted = AddressOf Me.OnUpdateRegistrationOperationCompleted
            End If
            Me.InvokeAsync("UpdateRegistration", New Object() {xml}, Me.UpdateRegistrationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateRegistrationOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateRegistrationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateRegistrationCompleted(Me, New UpdateRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.softwarekey.com/solo/webservices/Add", RequestNamespace:="http://secure.softwarekey.com/solo/webservices/", ResponseNamespace:="http://secure.softwarekey.com/solo/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Add(ByVal xml As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute("registerInfo", IsNullable:=true)> System.Xml.XmlNode
            ' Blocks like Register and returns the registerInfo element, or Nothing when it is
            ' nil.
            Dim results() As Object = Me.Invoke("Add", New Object() {xml})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddAsync(ByVal xml As System.Xml.XmlNode)
            Me.AddAsync(xml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddAsync(ByVal xml As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.AddOperationCompleted Is Nothing) Then
                Me.AddOperationCompleted = AddressOf Me.OnAddOperationCompleted
            End If
            ' The cached AddOperationCompleted callback raises AddCompleted when this call
            ' finishes.
            Me.InvokeAsync("Add", New Object() {xml}, Me.AddOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddCompleted(Me, New AddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call whose userState matches. Its Completed event is still
            ' raised with Cancelled set, and reading Result then throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an address as local only when the host is localhost, compared without regard to
        ''' case, and the port is 1024 or above. So localhost on port 80 or 443 is not local, and
        ''' neither is a numeric loopback host.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal address As String) As Boolean
            ' Nothing, or the empty string instance, returns False before any parsing.
            If ((address Is Nothing)  _
                        OrElse (address Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException,
            ' which propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(address)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub UpdateCheckCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCheckCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the Results array from InvokeCompletedEventArgs. Element 0 is the reply node.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion callback, can
        ''' build these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws first if the call failed or was cancelled: the error wrapped in a
                ' TargetInvocationException, or an InvalidOperationException when cancelled.
                ' Handlers must check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' A nil licenseCache element yields Nothing here.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub InfoCheckCompletedEventHandler(ByVal sender As Object, ByVal e As InfoCheckCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InfoCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as in UpdateCheckCompletedEventArgs: element 0 is the reply node.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call before results is touched, exactly as
                ' UpdateCheckCompletedEventArgs.Result does.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub ValidateRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateRegistrationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ValidateRegistrationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call before the cast, so results is only read
                ' after a successful reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub RegisterCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegisterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call. Otherwise it returns the registerInfo
                ' node, or Nothing for a nil reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub UpdateRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRegistrationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateRegistrationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call. Otherwise it returns the registerInfo
                ' node, or Nothing for a nil reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub AddCompletedEventHandler(ByVal sender As Object, ByVal e As AddCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call. Otherwise it returns the registerInfo
                ' node, or Nothing for a nil reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
End Namespace
