' Client proxy that sends error reports, log records and error e-mails to a remote SOAP web
' service over HTTP, built on the framework's SoapHttpClientProtocol base. Each remote operation
' is exposed in three ways: a blocking call through Invoke, a Begin/End pair over IAsyncResult,
' and a pair of XAsync overloads. For the XAsync path, completion flows through a cached
' SendOrPostCallback into a private OnX handler that raises the matching XCompleted event. Every
' path passes the same operation name and a positional argument array, and the base class takes
' the wire format from the SoapDocumentMethod attribute on the synchronous method of that name.
' The Url and UseDefaultCredentials properties share one flag, which decides whether moving away
' from a localhost endpoint turns default credentials off.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ErrService
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding and namespace that every operation below belongs
    ''' to. DesignerCategory "code" keeps the designer from opening the class as a component, and
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ErrServiceSoap", [Namespace]:="http://errors.belmevik.com/ErrService")>  _
    Public Class ErrService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each field stays Nothing until the first XAsync
        ''' call for that operation, which points it at the matching OnX handler; later calls reuse
        ''' the same delegate instead of allocating a new one.
        ''' </summary>
        Private ReportErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewReportErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewReportError2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewReportError3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogMSROperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogMICROperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReportMICRErrorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delegates for the numbered e-mail operations lead to handlers that keep the returned
        ''' Results, while the others lead to handlers that drop them.
        ''' </summary>
        Private SendErrorViaEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendErrorViaEmail2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendErrorViaEmail3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendErrorViaEmail4OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once UseDefaultCredentials has been set through this class, or when the
        ''' constructor sees a non-local endpoint. While it stays False, the Url setter may switch
        ''' default credentials off when the endpoint moves away from localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url runs the shadowed setter below, so
            ' the credential rule applies from the first endpoint on.
            Me.Url = "http://errors.belmevik.com/ErrService.asmx"
            ' The default endpoint gives no explicit port, so Uri reports 80 for the http scheme.
            ' Because 80 is below 1024 the test is False, and the Else branch marks credentials as
            ' explicitly chosen. Only a localhost address on port 1024 or higher turns default
            ' credentials on here and leaves the flag False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code holding this object
        ''' through a SoapHttpClientProtocol or WebClientProtocol reference calls the base Url
        ''' directly and skips the credential rule in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' endpoint is localhost on port 1024 or higher, nobody has set
                ' UseDefaultCredentials explicitly, and the new value is not such an endpoint. For
                ' example, moving from localhost:8080 to a remote host clears them, while moving
                ' to localhost:9000 keeps them. The test reads MyBase.Url, so it has to run before
                ' the assignment below replaces it.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing to MyBase rather than Me keeps the explicit flag False, so this
                    ' automatic change is not mistaken for a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, sets the explicit flag for the life
        ''' of the object. After that, later Url changes never touch credentials.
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
        ''' Completion events for the XAsync calls. Each is raised from its OnX handler, and only
        ''' when at least one handler is attached. Operations without a return value report through
        ''' plain AsyncCompletedEventArgs, while the three e-mail operations that return a string
        ''' use their own argument types that carry the result.
        ''' </summary>
        Public Event ReportErrorCompleted As ReportErrorCompletedEventHandler
        
        Public Event NewReportErrorCompleted As NewReportErrorCompletedEventHandler
        
        Public Event NewReportError2Completed As NewReportError2CompletedEventHandler
        
        Public Event NewReportError3Completed As NewReportError3CompletedEventHandler
        
        Public Event LogMSRCompleted As LogMSRCompletedEventHandler
        
        Public Event LogMICRCompleted As LogMICRCompletedEventHandler
        
        Public Event ReportMICRErrorCompleted As ReportMICRErrorCompletedEventHandler
        
        Public Event SendErrorViaEmailCompleted As SendErrorViaEmailCompletedEventHandler
        
        Public Event SendErrorViaEmail2Completed As SendErrorViaEmail2CompletedEventHandler
        
        Public Event SendErrorViaEmail3Completed As SendErrorViaEmail3CompletedEventHandler
        
        Public Event SendErrorViaEmail4Completed As SendErrorViaEmail4CompletedEventHandler
        
        ''' <summary>
        ''' The first attribute argument is the SOAPAction header sent with the request. Literal use
        ''' with Wrapped style places the arguments as child elements of a single element named
        ''' after the operation, in the request namespace. The base class finds this attribute
        ''' through the method whose name matches the string given to Invoke, BeginInvoke and
        ''' InvokeAsync, so the method name and those strings must stay identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/ReportError", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportError(ByVal UID As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String)
            ' Arguments are matched to the SOAP parameters by position, so the array order must
            ' follow the parameter list exactly; TimeDate is sent as an XML dateTime. Invoke
            ' blocks until the response arrives and throws on a SOAP fault or a transport failure.
            Me.Invoke("ReportError", New Object() {UID, Product, Version, TimeDate, Message})
        End Sub
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the request finishes,
        ''' and asyncState comes back through IAsyncResult.AsyncState; the returned IAsyncResult
        ''' must later be passed to EndReportError.
        ''' </summary>
        Public Function BeginReportError(ByVal UID As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReportError", New Object() {UID, Product, Version, TimeDate, Message}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any error it raised. Failures
        ''' on the Begin path therefore surface here, not in BeginReportError.
        ''' </summary>
        Public Sub EndReportError(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ReportErrorAsync(ByVal UID As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String)
            ' Passing Nothing as the user state means handlers of ReportErrorCompleted see Nothing
            ' in UserState and cannot tell concurrent calls apart.
            Me.ReportErrorAsync(UID, Product, Version, TimeDate, Message, Nothing)
        End Sub
        
        Public Overloads Sub ReportErrorAsync(ByVal UID As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused, so repeated calls do not
            ' pile up new delegate objects.
            If (Me.ReportErrorOperationCompleted Is Nothing) Then
                Me.ReportErrorOperationCompleted = AddressOf Me.OnReportErrorOperationCompleted
            End If
            ' InvokeAsync sends the request in the background and posts the delegate back through
            ' the synchronization context that was current at this call, so a call made on a UI
            ' thread gets its completion event on that thread. userState is returned in UserState
            ' and identifies the call to CancelAsync; the base class refuses a second pending call
            ' that uses the same non-Nothing userState.
            Me.InvokeAsync("ReportError", New Object() {UID, Product, Version, TimeDate, Message}, Me.ReportErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportErrorOperationCompleted(ByVal arg As Object)
            ' ReportErrorCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event. Checking it first skips the cast and the allocation of event arguments when
            ' no handler is attached.
            If (Not (Me.ReportErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ReportError returns nothing, so only Error, Cancelled and UserState are copied
                ' across, and Results is dropped.
                RaiseEvent ReportErrorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as ReportError, with AccountNumber added as the second element. All four
        ''' call paths below must keep that slot in their argument arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/NewReportError", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewReportError(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String)
            Me.Invoke("NewReportError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message})
        End Sub
        
        Public Function BeginNewReportError(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array here must match the one in NewReportError element for element, because the
            ' base class serializes it against that method's parameter list.
            Return Me.BeginInvoke("NewReportError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message}, callback, asyncState)
        End Function
        
        Public Sub EndNewReportError(ByVal asyncResult As System.IAsyncResult)
            ' No value is returned, so a successful End call only confirms that the service
            ' accepted the report.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub NewReportErrorAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String)
            Me.NewReportErrorAsync(UID, AccountNumber, Product, Version, TimeDate, Message, Nothing)
        End Sub
        
        Public Overloads Sub NewReportErrorAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal userState As Object)
            ' The delegate is cached the same way as for ReportError, but separately per
            ' operation, so each OnX handler raises only its own event.
            If (Me.NewReportErrorOperationCompleted Is Nothing) Then
                Me.NewReportErrorOperationCompleted = AddressOf Me.OnNewReportErrorOperationCompleted
            End If
            Me.InvokeAsync("NewReportError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message}, Me.NewReportErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewReportErrorOperationCompleted(ByVal arg As Object)
            ' A handler is invoked only if one is attached when the completion is posted. A
            ' handler added after that moment does not see this call's result.
            If (Not (Me.NewReportErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewReportErrorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Extends NewReportError with OSVersion and two Boolean flags, which are serialized as XML
        ''' boolean values; nine positional arguments in total.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/NewReportError2", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewReportError2(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean)
            Me.Invoke("NewReportError2", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin})
        End Sub
        
        Public Function BeginNewReportError2(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Boolean arguments are boxed into the Object array; their positions, eighth and
            ' ninth, must match UACEnabled and ISAdmin in the synchronous signature.
            Return Me.BeginInvoke("NewReportError2", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin}, callback, asyncState)
        End Function
        
        Public Sub EndNewReportError2(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub NewReportError2Async(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean)
            Me.NewReportError2Async(UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, Nothing)
        End Sub
        
        Public Overloads Sub NewReportError2Async(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal userState As Object)
            ' The cached delegate for this operation is independent of NewReportError's, so the
            ' two calls can be pending at the same time without their events mixing.
            If (Me.NewReportError2OperationCompleted Is Nothing) Then
                Me.NewReportError2OperationCompleted = AddressOf Me.OnNewReportError2OperationCompleted
            End If
            Me.InvokeAsync("NewReportError2", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin}, Me.NewReportError2OperationCompleted, userState)
        End Sub
        
        Private Sub OnNewReportError2OperationCompleted(ByVal arg As Object)
            If (Not (Me.NewReportError2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewReportError2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as NewReportError2 plus exMessage as the tenth and last element. Each of the array
        ''' literals below must include it in that position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/NewReportError3", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NewReportError3(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal exMessage As String)
            Me.Invoke("NewReportError3", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, exMessage})
        End Sub
        
        Public Function BeginNewReportError3(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal exMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewReportError3", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, exMessage}, callback, asyncState)
        End Function
        
        Public Sub EndNewReportError3(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub NewReportError3Async(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal exMessage As String)
            Me.NewReportError3Async(UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, exMessage, Nothing)
        End Sub
        
        Public Overloads Sub NewReportError3Async(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal exMessage As String, ByVal userState As Object)
            If (Me.NewReportError3OperationCompleted Is Nothing) Then
                Me.NewReportError3OperationCompleted = AddressOf Me.OnNewReportError3OperationCompleted
            End If
            Me.InvokeAsync("NewReportError3", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, exMessage}, Me.NewReportError3OperationCompleted, userState)
        End Sub
        
        Private Sub OnNewReportError3OperationCompleted(ByVal arg As Object)
            ' Only error and cancellation status reach subscribers, because NewReportError3 has no
            ' return value to pass on.
            If (Not (Me.NewReportError3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewReportError3Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MSRData and State are sent as plain strings. This proxy applies no encoding or
        ''' validation to them beyond standard XML escaping.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/LogMSR", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LogMSR(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal State As String)
            Me.Invoke("LogMSR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData, State})
        End Sub
        
        Public Function BeginLogMSR(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal State As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Seven arguments in the same order as LogMSR; State comes last and must not be
            ' confused with the asyncState that follows it.
            Return Me.BeginInvoke("LogMSR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData, State}, callback, asyncState)
        End Function
        
        Public Sub EndLogMSR(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub LogMSRAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal State As String)
            Me.LogMSRAsync(UID, AccountNumber, Product, Version, TimeDate, MSRData, State, Nothing)
        End Sub
        
        ''' <summary>
        ''' The parameter named State belongs to the remote call and is sent to the service, while
        ''' userState stays local and only comes back in the completion event.
        ''' </summary>
        Public Overloads Sub LogMSRAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal State As String, ByVal userState As Object)
            If (Me.LogMSROperationCompleted Is Nothing) Then
                Me.LogMSROperationCompleted = AddressOf Me.OnLogMSROperationCompleted
            End If
            Me.InvokeAsync("LogMSR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData, State}, Me.LogMSROperationCompleted, userState)
        End Sub
        
        Private Sub OnLogMSROperationCompleted(ByVal arg As Object)
            If (Not (Me.LogMSRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogMSRCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Its sixth parameter is also named MSRData. With Wrapped style the element name on the
        ''' wire comes from the parameter name, so renaming that parameter changes the request the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/LogMICR", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub LogMICR(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String)
            Me.Invoke("LogMICR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData})
        End Sub
        
        Public Function BeginLogMICR(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogMICR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData}, callback, asyncState)
        End Function
        
        Public Sub EndLogMICR(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub LogMICRAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String)
            Me.LogMICRAsync(UID, AccountNumber, Product, Version, TimeDate, MSRData, Nothing)
        End Sub
        
        Public Overloads Sub LogMICRAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal MSRData As String, ByVal userState As Object)
            If (Me.LogMICROperationCompleted Is Nothing) Then
                Me.LogMICROperationCompleted = AddressOf Me.OnLogMICROperationCompleted
            End If
            ' Six arguments only; unlike LogMSR, no State value is sent.
            Me.InvokeAsync("LogMICR", New Object() {UID, AccountNumber, Product, Version, TimeDate, MSRData}, Me.LogMICROperationCompleted, userState)
        End Sub
        
        Private Sub OnLogMICROperationCompleted(ByVal arg As Object)
            If (Not (Me.LogMICRCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogMICRCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlElement with DataType base64Binary sends ImageData as base64 text inside a single
        ''' element, which grows the payload by about a third. For example, 3,000 bytes of image
        ''' data become 4,000 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/ReportMICRError", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ReportMICRError(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal ImageData() As Byte)
            Me.Invoke("ReportMICRError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, ImageData})
        End Sub
        
        Public Function BeginReportMICRError(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal ImageData() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base64 attribute is declared only on the synchronous method. The Begin and Async
            ' paths still use it because they look up the operation by the same name.
            Return Me.BeginInvoke("ReportMICRError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, ImageData}, callback, asyncState)
        End Function
        
        Public Sub EndReportMICRError(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ReportMICRErrorAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal ImageData() As Byte)
            Me.ReportMICRErrorAsync(UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, ImageData, Nothing)
        End Sub
        
        Public Overloads Sub ReportMICRErrorAsync(ByVal UID As String, ByVal AccountNumber As String, ByVal Product As String, ByVal Version As String, ByVal TimeDate As Date, ByVal Message As String, ByVal OSVersion As String, ByVal UACEnabled As Boolean, ByVal ISAdmin As Boolean, ByVal ImageData() As Byte, ByVal userState As Object)
            ' Large images make this request the heaviest in the class; running it through the
            ' Async path keeps the calling thread free while it uploads.
            If (Me.ReportMICRErrorOperationCompleted Is Nothing) Then
                Me.ReportMICRErrorOperationCompleted = AddressOf Me.OnReportMICRErrorOperationCompleted
            End If
            Me.InvokeAsync("ReportMICRError", New Object() {UID, AccountNumber, Product, Version, TimeDate, Message, OSVersion, UACEnabled, ISAdmin, ImageData}, Me.ReportMICRErrorOperationCompleted, userState)
        End Sub
        
        Private Sub OnReportMICRErrorOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReportMICRErrorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The image data is not echoed back; subscribers learn only whether the upload
                ' failed or was cancelled.
                RaiseEvent ReportMICRErrorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first of four e-mail operations. It returns nothing, so the value Invoke returns is
        ''' discarded.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/SendErrorViaEmail", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendErrorViaEmail(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String)
            ' The five strings go out in this order; a Nothing argument is still sent, since the
            ' array always holds five slots.
            Me.Invoke("SendErrorViaEmail", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString})
        End Sub
        
        Public Function BeginSendErrorViaEmail(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendErrorViaEmail", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString}, callback, asyncState)
        End Function
        
        Public Sub EndSendErrorViaEmail(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SendErrorViaEmailAsync(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String)
            Me.SendErrorViaEmailAsync(CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, Nothing)
        End Sub
        
        Public Overloads Sub SendErrorViaEmailAsync(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal userState As Object)
            If (Me.SendErrorViaEmailOperationCompleted Is Nothing) Then
                Me.SendErrorViaEmailOperationCompleted = AddressOf Me.OnSendErrorViaEmailOperationCompleted
            End If
            Me.InvokeAsync("SendErrorViaEmail", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString}, Me.SendErrorViaEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendErrorViaEmailOperationCompleted(ByVal arg As Object)
            ' The same attach check as the other void operations; AsyncCompletedEventArgs carries
            ' no result because the service sends none.
            If (Not (Me.SendErrorViaEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendErrorViaEmailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds sqlData to SendErrorViaEmail and, unlike it, returns a String from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/SendErrorViaEmail2", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendErrorViaEmail2(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String) As String
            ' Invoke returns the response values as an Object array whose first slot holds the
            ' return value. This operation has no out parameters, so results(0) is the only value
            ' to read.
            Dim results() As Object = Me.Invoke("SendErrorViaEmail2", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendErrorViaEmail2(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendErrorViaEmail2", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData}, callback, asyncState)
        End Function
        
        Public Function EndSendErrorViaEmail2(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same array shape as Invoke, so the result is read from slot 0
            ' in the same way.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendErrorViaEmail2Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String)
            Me.SendErrorViaEmail2Async(CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, Nothing)
        End Sub
        
        Public Overloads Sub SendErrorViaEmail2Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal userState As Object)
            If (Me.SendErrorViaEmail2OperationCompleted Is Nothing) Then
                Me.SendErrorViaEmail2OperationCompleted = AddressOf Me.OnSendErrorViaEmail2OperationCompleted
            End If
            ' The returned string is not handed back from here; it reaches the caller only through
            ' SendErrorViaEmail2Completed.
            Me.InvokeAsync("SendErrorViaEmail2", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData}, Me.SendErrorViaEmail2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendErrorViaEmail2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendErrorViaEmail2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, Results is passed along, so the event arguments can
                ' expose the string the service returned.
                RaiseEvent SendErrorViaEmail2Completed(Me, New SendErrorViaEmail2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds CustomerDetails after sqlData; seven string arguments and a String result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/SendErrorViaEmail3", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendErrorViaEmail3(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String) As String
            Dim results() As Object = Me.Invoke("SendErrorViaEmail3", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendErrorViaEmail3(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendErrorViaEmail3", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails}, callback, asyncState)
        End Function
        
        Public Function EndSendErrorViaEmail3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast assumes the service sent a string in the first response slot, the same
            ' contract as SendErrorViaEmail3.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendErrorViaEmail3Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String)
            Me.SendErrorViaEmail3Async(CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails, Nothing)
        End Sub
        
        Public Overloads Sub SendErrorViaEmail3Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal userState As Object)
            If (Me.SendErrorViaEmail3OperationCompleted Is Nothing) Then
                Me.SendErrorViaEmail3OperationCompleted = AddressOf Me.OnSendErrorViaEmail3OperationCompleted
            End If
            Me.InvokeAsync("SendErrorViaEmail3", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails}, Me.SendErrorViaEmail3OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendErrorViaEmail3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendErrorViaEmail3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are all passed on, so subscribers can
                ' read the returned string once Error is Nothing and Cancelled is False.
                RaiseEvent SendErrorViaEmail3Completed(Me, New SendErrorViaEmail3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' programData is a String array and is serialized as one element containing a child
        ''' element for each entry. An array with three entries produces three child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://errors.belmevik.com/ErrService/SendErrorViaEmail4", RequestNamespace:="http://errors.belmevik.com/ErrService", ResponseNamespace:="http://errors.belmevik.com/ErrService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendErrorViaEmail4(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal programData() As String) As String
            ' The array is placed in the eighth slot as a single object, not expanded into
            ' separate arguments.
            Dim results() As Object = Me.Invoke("SendErrorViaEmail4", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails, programData})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendErrorViaEmail4(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal programData() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendErrorViaEmail4", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails, programData}, callback, asyncState)
        End Function
        
        Public Function EndSendErrorViaEmail4(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the single return value in the same way as the synchronous SendErrorViaEmail4.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendErrorViaEmail4Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal programData() As String)
            Me.SendErrorViaEmail4Async(CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails, programData, Nothing)
        End Sub
        
        Public Overloads Sub SendErrorViaEmail4Async(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal ExceptionString As String, ByVal sqlData As String, ByVal CustomerDetails As String, ByVal programData() As String, ByVal userState As Object)
            If (Me.SendErrorViaEmail4OperationCompleted Is Nothing) Then
                Me.SendErrorViaEmail4OperationCompleted = AddressOf Me.OnSendErrorViaEmail4OperationCompleted
            End If
            ' The programData array is serialized when the background request is written, not at
            ' this call.
            Me.InvokeAsync("SendErrorViaEmail4", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody, ExceptionString, sqlData, CustomerDetails, programData}, Me.SendErrorViaEmail4OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendErrorViaEmail4OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendErrorViaEmail4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the typed SendErrorViaEmail4CompletedEventArgs so the result string
                ' travels with the completion.
                RaiseEvent SendErrorViaEmail4Completed(Me, New SendErrorViaEmail4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending XAsync call started with this
        ''' userState. That call's completion event then reports Cancelled as True. It has no effect
        ''' on calls started through Begin.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A url that is Nothing or String.Empty returns False before New Uri is tried, because
            ' the Uri constructor throws on both.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other relative or malformed string makes the Uri constructor throw a
            ' UriFormatException, which passes out through the Url setter or the constructor that
            ' called this function.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
