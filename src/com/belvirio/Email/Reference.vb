' A SOAP client for a remote email service with one operation, SendEmail, which sends an EmailInfo
' and an IncludeIP flag and returns a string. The synchronous call goes through Invoke. The
' asynchronous call goes through InvokeAsync, and its completion passes through
' OnSendEmailOperationCompleted, which wraps the results in SendEmailCompletedEventArgs and raises
' SendEmailCompleted. Url and UseDefaultCredentials shadow the base properties to track whether
' credentials were chosen by the caller. This lets default credentials that were turned on
' automatically for a localhost endpoint be turned off again when the URL moves elsewhere.
Imports System

Namespace com.belvirio.Email
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EmailServiceSoap", [Namespace]:="http://www.belvirio.com/belvirio/jigarosoftware/")>  _
    Partial Public Class EmailService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The delegate is created on the first asynchronous call and reused by later ones.
        ''' </summary>
        Private SendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were set automatically by the constructor for a
        ''' local endpoint; true once the caller has set them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, and this assignment runs the shadowing
            ' Url setter.
            Me.Url = My.MySettings.Default.SystemFibonacciFX_com_belvirio_www_EmailService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The shadowing setter on the previous line has just set the flag to true, so it
                ' must be cleared afterwards to mark these credentials as automatic.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag counts as explicit, so later URL changes never
                ' alter credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are switched off only when moving from a local endpoint with
                ' automatic credentials to a non-local one, for example from localhost port 8080
                ' to another host. Writing MyBase avoids setting the flag.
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
                ' Any assignment by a caller marks credentials explicit, so the Url setter leaves
                ' them alone afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event SendEmailCompleted As SendEmailCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.belvirio.com/belvirio/jigarosoftware/SendEmail", RequestNamespace:="http://www.belvirio.com/belvirio/jigarosoftware/", ResponseNamespace:="http://www.belvirio.com/belvirio/jigarosoftware/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmail(ByVal Info As EmailInfo, ByVal IncludeIP As Boolean) As String
            ' Invoke blocks until the response arrives; element 0 holds the service's string
            ' return value.
            Dim results() As Object = Me.Invoke("SendEmail", New Object() {Info, IncludeIP})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAsync(ByVal Info As EmailInfo, ByVal IncludeIP As Boolean)
            Me.SendEmailAsync(Info, IncludeIP, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAsync(ByVal Info As EmailInfo, ByVal IncludeIP As Boolean, ByVal userState As Object)
            ' The callback is created lazily on the first asynchronous call.
            If (Me.SendEmailOperationCompleted Is Nothing) Then
                Me.SendEmailOperationCompleted = AddressOf Me.OnSendEmailOperationCompleted
            End If
            ' Returns at once, and completion arrives later through the callback.
            Me.InvokeAsync("SendEmail", New Object() {Info, IncludeIP}, Me.SendEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the call is dropped.
            If (Not (Me.SendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCompleted(Me, New SendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call started with the same userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws for a relative or malformed URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.belvirio.com/belvirio/jigarosoftware/")>  _
    Partial Public Class EmailInfo
        
        ''' <summary>
        ''' Each field backs the public property of the same name, and these properties are what the
        ''' XML serializer writes into the request.
        ''' </summary>
        Private subjectField As String
        
        Private senderField As String
        
        Private recipientField As String
        
        Private replyToField As String
        
        Private bodyField As String
        
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property Sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        Public Property Recipient() As String
            Get
                Return Me.recipientField
            End Get
            Set
                Me.recipientField = value
            End Set
        End Property
        
        Public Property ReplyTo() As String
            Get
                Return Me.replyToField
            End Get
            Set
                Me.replyToField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array from the completed call; element 0 is the returned string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' If the call failed or was cancelled, reading Result throws instead of returning
                ' a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The handler signature that subscribers to SendEmailCompleted must match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub SendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCompletedEventArgs)
    
End Namespace
