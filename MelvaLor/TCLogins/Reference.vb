' Calls a remote SOAP login and update service over HTTP through one client class, Service, which
' builds on SoapHttpClientProtocol for XML serialization and transport. Each remote operation has
' three parts: a blocking method that returns element 0 of Invoke's result array; two ...Async
' overloads that pass a lazily cached callback to InvokeAsync; and a private
' On...OperationCompleted method that turns the base class's completion data into a public
' ...Completed event. Every operation on an instance shares its endpoint, the default-credentials
' flag and the cached callbacks. The constructor loads the endpoint from settings, and the
' shadowing Url and UseDefaultCredentials properties keep the credentials choice consistent when
' that endpoint later changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TCLogins
    
    ''' <summary>
    ''' Binds the class to the ServiceSoap binding in the service namespace, so every request body
    ''' and SOAP action below is qualified by that namespace. The two XmlInclude entries add
    ''' MarshalByRefObject and TCLocationBaseHelper to the types the XML serializer knows. Values of
    ''' those types can then be written where a base or Object type is declared; without them the
    ''' serializer rejects such a value when the call is made. DebuggerStepThrough makes the
    ''' debugger step over these members, and DesignerCategory("code") opens the class in code view
    ''' rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://loginservice.example/LoginService"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MarshalByRefObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TCLocationBaseHelper))>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for GetBuyNowLocationAsync. It starts as Nothing, is built on the
        ''' first async call and is then reused, so later calls do not allocate a new delegate.
        ''' Every ...OperationCompleted field below follows this pattern for its own operation and
        ''' is read only by that operation's ...Async method.
        ''' </summary>
        Private GetBuyNowLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateOnlineStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Paired with UploadLocationAsync, whose completion has no return value to hand on, so its
        ''' handler builds a plain AsyncCompletedEventArgs.
        ''' </summary>
        Private UploadLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewUploadLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewUploadLocation2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private EmailRegistrationDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNoticesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNotices2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNotices3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLatestVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLatestVersion2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLatestVersion3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdatePathOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdatePath2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateDetailLocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAvailableFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Paired with ConfirmFileCompleteAsync, which, like UploadLocation, completes without a
        ''' result value.
        ''' </summary>
        Private ConfirmFileCompleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GenerateRegCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMeetingIDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen credentials through the UseDefaultCredentials property,
        ''' or when the starting endpoint is not a localhost service. While it is False, the Url
        ''' setter may turn default credentials off when the endpoint moves away from localhost.
        ''' Only the constructor ever sets it back to False, so once True it stays True for the life
        ''' of the instance.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from the application setting MelvaLor_TCLogins_Service and is read
        ''' once per instance, so changing the setting later does not move an existing client. The
        ''' assignment runs the shadowing setter while the base address is still unset, so the
        ''' setter leaves credentials alone and the check that follows decides.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.MelvaLor_TCLogins_Service
            ' The check needs an absolute URL. A relative or malformed setting makes the Uri
            ' constructor throw UriFormatException, so construction fails, while a null setting
            ' simply counts as not local.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowing property, which also sets the explicit flag to True.
                ' The next line must stay after this one so it can put the flag back to False.
                ' That marks the choice as automatic, so a later move to a remote URL can undo it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote or null starting endpoint leaves UseDefaultCredentials at the base
                ' default and marks the flag True, so later Url changes never touch credentials on
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url, so the credential logic in the setter runs
        ''' only when the property is reached through a Service reference. Code that holds the
        ''' object as SoapHttpClientProtocol or another base type sets the base property directly
        ''' and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when all three checks hold: the current
                ' URL is a localhost service, credentials were set automatically, and the new URL
                ' is not local. Example: a client built with a localhost endpoint on port 8080 and
                ' then pointed at a remote host stops sending the current user's credentials. If
                ' it is pointed at localhost on port 9000 instead, the new URL is still local and
                ' credentials stay on. Both URLs must be absolute or null, because the check
                ' builds a Uri from each.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False. Nothing
                    ' in the class turns credentials back on if the client later returns to a
                    ' localhost URL.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the checks, because they must compare against
                ' the old base value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, counts as the caller's own choice
        ''' and stops the Url setter from changing credentials from then on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writing the base first and the flag second means a failing base setter leaves
                ' the flag unchanged.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnGetBuyNowLocationOperationCompleted when GetBuyNowLocationAsync finishes. It
        ''' fires on the synchronization context that was current when the call started, for example
        ''' the UI thread in a Windows Forms app. Handlers attached after completion see nothing,
        ''' and every ...Completed event below reaches subscribers the same way.
        ''' </summary>
        Public Event GetBuyNowLocationCompleted As GetBuyNowLocationCompletedEventHandler
        
        Public Event UpdateOnlineStatusCompleted As UpdateOnlineStatusCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs, because UploadLocation returns nothing.
        ''' Subscribers receive only the error, the cancellation flag and the user state.
        ''' </summary>
        Public Event UploadLocationCompleted As UploadLocationCompletedEventHandler
        
        Public Event NewUploadLocationCompleted As NewUploadLocationCompletedEventHandler
        
        Public Event NewUploadLocation2Completed As NewUploadLocation2CompletedEventHandler
        
        Public Event EmailRegistrationDataCompleted As EmailRegistrationDataCompletedEventHandler
        
        Public Event GetNoticesCompleted As GetNoticesCompletedEventHandler
        
        Public Event GetNotices2Completed As GetNotices2CompletedEventHandler
        
        Public Event GetNotices3Completed As GetNotices3CompletedEventHandler
        
        Public Event CheckLatestVersionCompleted As CheckLatestVersionCompletedEventHandler
        
        Public Event CheckLatestVersion2Completed As CheckLatestVersion2CompletedEventHandler
        
        Public Event CheckLatestVersion3Completed As CheckLatestVersion3CompletedEventHandler
        
        Public Event GetUpdatePathCompleted As GetUpdatePathCompletedEventHandler
        
        Public Event GetUpdatePath2Completed As GetUpdatePath2CompletedEventHandler
        
        Public Event GetUpdateDetailLocationCompleted As GetUpdateDetailLocationCompletedEventHandler
        
        Public Event GetAvailableFilesCompleted As GetAvailableFilesCompletedEventHandler
        
        ''' <summary>
        ''' Like UploadLocationCompleted, this event carries no result, only the error, cancellation
        ''' and user state of the ConfirmFileComplete call.
        ''' </summary>
        Public Event ConfirmFileCompleteCompleted As ConfirmFileCompleteCompletedEventHandler
        
        Public Event GenerateRegCodeCompleted As GenerateRegCodeCompletedEventHandler
        
        Public Event GetMeetingIDCompleted As GetMeetingIDCompletedEventHandler
        
        ''' <summary>
        ''' The action string is sent as the SOAPAction header. Literal use with the Wrapped style
        ''' puts the parameters inside one element named after the operation in the service
        ''' namespace. The string passed to Invoke must equal this method's name, because the base
        ''' class looks up this attribute's data by that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetBuyNowLocation", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBuyNowLocation() As String
            ' A zero-length argument array, since the operation takes no parameters. Invoke
            ' returns the deserialized reply values with the return value at index 0.
            Dim results() As Object = Me.Invoke("GetBuyNowLocation", New Object(-1) {})
            ' A SOAP fault never reaches this line, because Invoke throws it as a SoapException. A
            ' nil string in the reply comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so every call made through this overload uses the same
        ''' state key. Overlapping calls, or a CancelAsync aimed at one of them, need the other
        ''' overload with a distinct object.
        ''' </summary>
        Public Overloads Sub GetBuyNowLocationAsync()
            Me.GetBuyNowLocationAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetBuyNowLocationAsync(ByVal userState As Object)
            ' The delegate is built on the first async call only; later calls reuse the field.
            If (Me.GetBuyNowLocationOperationCompleted Is Nothing) Then
                Me.GetBuyNowLocationOperationCompleted = AddressOf Me.OnGetBuyNowLocationOperationCompleted
            End If
            ' Returns at once while the request runs in the background. Completion goes to the
            ' cached callback, with userState passed through unchanged.
            Me.InvokeAsync("GetBuyNowLocation", New Object(-1) {}, Me.GetBuyNowLocationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that the base class passes as Object. If nobody
        ''' has subscribed, it does nothing, so both the result and any error of an unobserved call
        ''' are dropped.
        ''' </summary>
        Private Sub OnGetBuyNowLocationOperationCompleted(ByVal arg As Object)
            ' GetBuyNowLocationCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the event. Testing it for Nothing skips building arguments when no handler is
            ' attached.
            If (Not (Me.GetBuyNowLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same array the blocking method reads, while Error, Cancelled and
                ' UserState come straight from the base class.
                RaiseEvent GetBuyNowLocationCompleted(Me, New GetBuyNowLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one Location object as the only parameter. Its XML form follows the Location
        ''' type's public serializable members.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/UpdateOnlineStatus", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateOnlineStatus(ByVal Location As Location) As Boolean
            Dim results() As Object = Me.Invoke("UpdateOnlineStatus", New Object() {Location})
            ' Under Option Strict Off, CType of Nothing to Boolean gives False, so a missing value
            ' reads as False instead of throwing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes a Nothing state and so shares the state key used by all other state-less calls on
        ''' this instance.
        ''' </summary>
        Public Overloads Sub UpdateOnlineStatusAsync(ByVal Location As Location)
            Me.UpdateOnlineStatusAsync(Location, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState object given here is the one CancelAsync needs in order to stop this
        ''' particular call.
        ''' </summary>
        Public Overloads Sub UpdateOnlineStatusAsync(ByVal Location As Location, ByVal userState As Object)
            If (Me.UpdateOnlineStatusOperationCompleted Is Nothing) Then
                Me.UpdateOnlineStatusOperationCompleted = AddressOf Me.OnUpdateOnlineStatusOperationCompleted
            End If
            Me.InvokeAsync("UpdateOnlineStatus", New Object() {Location}, Me.UpdateOnlineStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same route as the other handlers: it casts the argument, checks for subscribers, then
        ''' raises the event with the reply array.
        ''' </summary>
        Private Sub OnUpdateOnlineStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateOnlineStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateOnlineStatusCompleted(Me, New UpdateOnlineStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No return value is read, but Invoke still waits for the HTTP response and throws if the
        ''' service answers with a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/UploadLocation", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UploadLocation(ByVal Location As Location)
            ' The result array from Invoke is discarded because the operation has no return value.
            Me.Invoke("UploadLocation", New Object() {Location})
        End Sub
        
        Public Overloads Sub UploadLocationAsync(ByVal Location As Location)
            Me.UploadLocationAsync(Location, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the upload without blocking; completion reports only success, failure or
        ''' cancellation.
        ''' </summary>
        Public Overloads Sub UploadLocationAsync(ByVal Location As Location, ByVal userState As Object)
            If (Me.UploadLocationOperationCompleted Is Nothing) Then
                Me.UploadLocationOperationCompleted = AddressOf Me.OnUploadLocationOperationCompleted
            End If
            Me.InvokeAsync("UploadLocation", New Object() {Location}, Me.UploadLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs has no Results member, which matches the operation's
                ' empty return.
                RaiseEvent UploadLocationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a Location like UploadLocation does, but reads a String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/NewUploadLocation", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewUploadLocation(ByVal Location As Location) As String
            Dim results() As Object = Me.Invoke("NewUploadLocation", New Object() {Location})
            ' A nil reply gives Nothing, so callers should test the string before using it.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewUploadLocationAsync(ByVal Location As Location)
            Me.NewUploadLocationAsync(Location, Nothing)
        End Sub
        
        Public Overloads Sub NewUploadLocationAsync(ByVal Location As Location, ByVal userState As Object)
            If (Me.NewUploadLocationOperationCompleted Is Nothing) Then
                Me.NewUploadLocationOperationCompleted = AddressOf Me.OnNewUploadLocationOperationCompleted
            End If
            Me.InvokeAsync("NewUploadLocation", New Object() {Location}, Me.NewUploadLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewUploadLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewUploadLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewUploadLocationCompleted(Me, New NewUploadLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The values in the argument array must follow this method's parameter order, ProductID
        ''' then Location, because Invoke matches them by position. ProductID is an Integer here and
        ''' in GetNotices2, GetNotices3 and CheckLatestVersion3, but a String in GetUpdatePath2,
        ''' GetUpdateDetailLocation, GetAvailableFiles and GenerateRegCode, so the two groups send
        ''' different XML types under the same name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/NewUploadLocation2", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewUploadLocation2(ByVal ProductID As Integer, ByVal Location As Location) As String
            Dim results() As Object = Me.Invoke("NewUploadLocation2", New Object() {ProductID, Location})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewUploadLocation2Async(ByVal ProductID As Integer, ByVal Location As Location)
            Me.NewUploadLocation2Async(ProductID, Location, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Integer ProductID is boxed into the Object array alongside Location before the
        ''' background call starts.
        ''' </summary>
        Public Overloads Sub NewUploadLocation2Async(ByVal ProductID As Integer, ByVal Location As Location, ByVal userState As Object)
            If (Me.NewUploadLocation2OperationCompleted Is Nothing) Then
                Me.NewUploadLocation2OperationCompleted = AddressOf Me.OnNewUploadLocation2OperationCompleted
            End If
            Me.InvokeAsync("NewUploadLocation2", New Object() {ProductID, Location}, Me.NewUploadLocation2OperationCompleted, userState)
        End Sub
        
        Private Sub OnNewUploadLocation2OperationCompleted(ByVal arg As Object)
            If (Not (Me.NewUploadLocation2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewUploadLocation2Completed(Me, New NewUploadLocation2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four string parameters are sent in this order. Swapping two of them in the array would
        ''' send each value under the other's element name with no compile-time error, because all
        ''' four are String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/EmailRegistrationData", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EmailRegistrationData(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String) As String
            Dim results() As Object = Me.Invoke("EmailRegistrationData", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EmailRegistrationDataAsync(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String)
            Me.EmailRegistrationDataAsync(CompanyName, ProductName, CurrentVersion, MessageBody, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state argument is last and is never sent to the service; it only travels to the
        ''' completion event.
        ''' </summary>
        Public Overloads Sub EmailRegistrationDataAsync(ByVal CompanyName As String, ByVal ProductName As String, ByVal CurrentVersion As String, ByVal MessageBody As String, ByVal userState As Object)
            If (Me.EmailRegistrationDataOperationCompleted Is Nothing) Then
                Me.EmailRegistrationDataOperationCompleted = AddressOf Me.OnEmailRegistrationDataOperationCompleted
            End If
            Me.InvokeAsync("EmailRegistrationData", New Object() {CompanyName, ProductName, CurrentVersion, MessageBody}, Me.EmailRegistrationDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnEmailRegistrationDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.EmailRegistrationDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EmailRegistrationDataCompleted(Me, New EmailRegistrationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a jagged array. The outer array's items are serialized as elements named
        ''' ArrayOfString, and the NestingLevel 1 entry applies item settings to the inner string
        ''' arrays. Example: a reply holding two ArrayOfString elements with three strings and one
        ''' string gives an outer length of 2 and inner lengths of 3 and 1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetNotices", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotices() As <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"),  _
            System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            Dim results() As Object = Me.Invoke("GetNotices", New Object(-1) {})
            ' The cast throws InvalidCastException only if the reply is of another type. A nil
            ' reply gives Nothing, so test the outer array, and each inner one, before indexing.
            Return CType(results(0),String()())
        End Function
        
        Public Overloads Sub GetNoticesAsync()
            Me.GetNoticesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes no service arguments, so the request array is empty, just as in the blocking form.
        ''' </summary>
        Public Overloads Sub GetNoticesAsync(ByVal userState As Object)
            If (Me.GetNoticesOperationCompleted Is Nothing) Then
                Me.GetNoticesOperationCompleted = AddressOf Me.OnGetNoticesOperationCompleted
            End If
            Me.InvokeAsync("GetNotices", New Object(-1) {}, Me.GetNoticesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNoticesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNoticesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNoticesCompleted(Me, New GetNoticesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same jagged reply shape as GetNotices, filtered by an Integer ProductID that the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetNotices2", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotices2(ByVal ProductID As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"),  _
            System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            Dim results() As Object = Me.Invoke("GetNotices2", New Object() {ProductID})
            Return CType(results(0),String()())
        End Function
        
        Public Overloads Sub GetNotices2Async(ByVal ProductID As Integer)
            Me.GetNotices2Async(ProductID, Nothing)
        End Sub
        
        ''' <summary>
        ''' ProductID is captured by value in the argument array, so changing the caller's variable
        ''' after this returns does not affect the request.
        ''' </summary>
        Public Overloads Sub GetNotices2Async(ByVal ProductID As Integer, ByVal userState As Object)
            If (Me.GetNotices2OperationCompleted Is Nothing) Then
                Me.GetNotices2OperationCompleted = AddressOf Me.OnGetNotices2OperationCompleted
            End If
            Me.InvokeAsync("GetNotices2", New Object() {ProductID}, Me.GetNotices2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNotices2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNotices2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNotices2Completed(Me, New GetNotices2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a string AccountNumber after ProductID. Both go out in that order, and the reply
        ''' has the same nested shape as GetNotices.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetNotices3", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotices3(ByVal ProductID As Integer, ByVal AccountNumber As String) As <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"),  _
            System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            Dim results() As Object = Me.Invoke("GetNotices3", New Object() {ProductID, AccountNumber})
            Return CType(results(0),String()())
        End Function
        
        Public Overloads Sub GetNotices3Async(ByVal ProductID As Integer, ByVal AccountNumber As String)
            Me.GetNotices3Async(ProductID, AccountNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with the other overloads that take a state, a distinct userState lets several
        ''' GetNotices3 calls run at once on this instance.
        ''' </summary>
        Public Overloads Sub GetNotices3Async(ByVal ProductID As Integer, ByVal AccountNumber As String, ByVal userState As Object)
            If (Me.GetNotices3OperationCompleted Is Nothing) Then
                Me.GetNotices3OperationCompleted = AddressOf Me.OnGetNotices3OperationCompleted
            End If
            Me.InvokeAsync("GetNotices3", New Object() {ProductID, AccountNumber}, Me.GetNotices3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNotices3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNotices3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNotices3Completed(Me, New GetNotices3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This client does no parsing or comparison of versions; it sends the string unchanged and
        ''' returns the reply as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/CheckLatestVersion", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLatestVersion(ByVal Version As String) As String
            Dim results() As Object = Me.Invoke("CheckLatestVersion", New Object() {Version})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckLatestVersionAsync(ByVal Version As String)
            Me.CheckLatestVersionAsync(Version, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion reaches CheckLatestVersionCompleted on the starting context, with the reply
        ''' string inside the event arguments.
        ''' </summary>
        Public Overloads Sub CheckLatestVersionAsync(ByVal Version As String, ByVal userState As Object)
            If (Me.CheckLatestVersionOperationCompleted Is Nothing) Then
                Me.CheckLatestVersionOperationCompleted = AddressOf Me.OnCheckLatestVersionOperationCompleted
            End If
            Me.InvokeAsync("CheckLatestVersion", New Object() {Version}, Me.CheckLatestVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLatestVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLatestVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLatestVersionCompleted(Me, New CheckLatestVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same string reply as CheckLatestVersion, with AccountNumber sent after Version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/CheckLatestVersion2", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLatestVersion2(ByVal Version As String, ByVal AccountNumber As String) As String
            Dim results() As Object = Me.Invoke("CheckLatestVersion2", New Object() {Version, AccountNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckLatestVersion2Async(ByVal Version As String, ByVal AccountNumber As String)
            Me.CheckLatestVersion2Async(Version, AccountNumber, Nothing)
        End Sub
        
        Public Overloads Sub CheckLatestVersion2Async(ByVal Version As String, ByVal AccountNumber As String, ByVal userState As Object)
            If (Me.CheckLatestVersion2OperationCompleted Is Nothing) Then
                Me.CheckLatestVersion2OperationCompleted = AddressOf Me.OnCheckLatestVersion2OperationCompleted
            End If
            Me.InvokeAsync("CheckLatestVersion2", New Object() {Version, AccountNumber}, Me.CheckLatestVersion2OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLatestVersion2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLatestVersion2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLatestVersion2Completed(Me, New CheckLatestVersion2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only CheckLatestVersion form with an Integer ProductID; the arguments go out as
        ''' ProductID, Version, AccountNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/CheckLatestVersion3", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLatestVersion3(ByVal ProductID As Integer, ByVal Version As String, ByVal AccountNumber As String) As String
            Dim results() As Object = Me.Invoke("CheckLatestVersion3", New Object() {ProductID, Version, AccountNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckLatestVersion3Async(ByVal ProductID As Integer, ByVal Version As String, ByVal AccountNumber As String)
            Me.CheckLatestVersion3Async(ProductID, Version, AccountNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three service arguments plus the state object; the state stays local to this client.
        ''' </summary>
        Public Overloads Sub CheckLatestVersion3Async(ByVal ProductID As Integer, ByVal Version As String, ByVal AccountNumber As String, ByVal userState As Object)
            If (Me.CheckLatestVersion3OperationCompleted Is Nothing) Then
                Me.CheckLatestVersion3OperationCompleted = AddressOf Me.OnCheckLatestVersion3OperationCompleted
            End If
            Me.InvokeAsync("CheckLatestVersion3", New Object() {ProductID, Version, AccountNumber}, Me.CheckLatestVersion3OperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLatestVersion3OperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLatestVersion3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLatestVersion3Completed(Me, New CheckLatestVersion3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless, so the request body is an empty wrapper element named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetUpdatePath", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdatePath() As String
            Dim results() As Object = Me.Invoke("GetUpdatePath", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUpdatePathAsync()
            Me.GetUpdatePathAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetUpdatePathAsync(ByVal userState As Object)
            If (Me.GetUpdatePathOperationCompleted Is Nothing) Then
                Me.GetUpdatePathOperationCompleted = AddressOf Me.OnGetUpdatePathOperationCompleted
            End If
            Me.InvokeAsync("GetUpdatePath", New Object(-1) {}, Me.GetUpdatePathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdatePathOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdatePathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdatePathCompleted(Me, New GetUpdatePathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes ProductID as a String, unlike GetNotices2, so the value is sent as text exactly as
        ''' the caller formats it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetUpdatePath2", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdatePath2(ByVal ProductID As String) As String
            Dim results() As Object = Me.Invoke("GetUpdatePath2", New Object() {ProductID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUpdatePath2Async(ByVal ProductID As String)
            Me.GetUpdatePath2Async(ProductID, Nothing)
        End Sub
        
        Public Overloads Sub GetUpdatePath2Async(ByVal ProductID As String, ByVal userState As Object)
            If (Me.GetUpdatePath2OperationCompleted Is Nothing) Then
                Me.GetUpdatePath2OperationCompleted = AddressOf Me.OnGetUpdatePath2OperationCompleted
            End If
            Me.InvokeAsync("GetUpdatePath2", New Object() {ProductID}, Me.GetUpdatePath2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdatePath2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdatePath2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdatePath2Completed(Me, New GetUpdatePath2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument and reply types as GetUpdatePath2 but a different operation name, so the
        ''' two cannot share a callback field.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetUpdateDetailLocation", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateDetailLocation(ByVal ProductID As String) As String
            Dim results() As Object = Me.Invoke("GetUpdateDetailLocation", New Object() {ProductID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUpdateDetailLocationAsync(ByVal ProductID As String)
            Me.GetUpdateDetailLocationAsync(ProductID, Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateDetailLocationAsync(ByVal ProductID As String, ByVal userState As Object)
            If (Me.GetUpdateDetailLocationOperationCompleted Is Nothing) Then
                Me.GetUpdateDetailLocationOperationCompleted = AddressOf Me.OnGetUpdateDetailLocationOperationCompleted
            End If
            Me.InvokeAsync("GetUpdateDetailLocation", New Object() {ProductID}, Me.GetUpdateDetailLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateDetailLocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateDetailLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdateDetailLocationCompleted(Me, New GetUpdateDetailLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of DownloadFileInfo that the XML serializer builds from the reply; its
        ''' length follows the number of entries the service sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetAvailableFiles", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableFiles(ByVal ProductID As String, ByVal AccountNumber As String) As DownloadFileInfo()
            Dim results() As Object = Me.Invoke("GetAvailableFiles", New Object() {ProductID, AccountNumber})
            ' A nil reply gives Nothing rather than a zero-length array, so check for Nothing
            ' before looping.
            Return CType(results(0),DownloadFileInfo())
        End Function
        
        Public Overloads Sub GetAvailableFilesAsync(ByVal ProductID As String, ByVal AccountNumber As String)
            Me.GetAvailableFilesAsync(ProductID, AccountNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableFilesAsync(ByVal ProductID As String, ByVal AccountNumber As String, ByVal userState As Object)
            If (Me.GetAvailableFilesOperationCompleted Is Nothing) Then
                Me.GetAvailableFilesOperationCompleted = AddressOf Me.OnGetAvailableFilesOperationCompleted
            End If
            Me.InvokeAsync("GetAvailableFiles", New Object() {ProductID, AccountNumber}, Me.GetAvailableFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAvailableFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAvailableFilesCompleted(Me, New GetAvailableFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one UID string and reads nothing back; a fault still surfaces as a SoapException
        ''' from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/ConfirmFileComplete", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfirmFileComplete(ByVal UID As String)
            Me.Invoke("ConfirmFileComplete", New Object() {UID})
        End Sub
        
        Public Overloads Sub ConfirmFileCompleteAsync(ByVal UID As String)
            Me.ConfirmFileCompleteAsync(UID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion carries no result, only whether the call failed or was cancelled.
        ''' </summary>
        Public Overloads Sub ConfirmFileCompleteAsync(ByVal UID As String, ByVal userState As Object)
            If (Me.ConfirmFileCompleteOperationCompleted Is Nothing) Then
                Me.ConfirmFileCompleteOperationCompleted = AddressOf Me.OnConfirmFileCompleteOperationCompleted
            End If
            Me.InvokeAsync("ConfirmFileComplete", New Object() {UID}, Me.ConfirmFileCompleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmFileCompleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmFileCompleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfirmFileCompleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' KeyCode goes first and ProductID second; both are strings, so their order in the array
        ''' is not checked by the compiler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GenerateRegCode", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenerateRegCode(ByVal KeyCode As String, ByVal ProductID As String) As String
            Dim results() As Object = Me.Invoke("GenerateRegCode", New Object() {KeyCode, ProductID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GenerateRegCodeAsync(ByVal KeyCode As String, ByVal ProductID As String)
            Me.GenerateRegCodeAsync(KeyCode, ProductID, Nothing)
        End Sub
        
        Public Overloads Sub GenerateRegCodeAsync(ByVal KeyCode As String, ByVal ProductID As String, ByVal userState As Object)
            If (Me.GenerateRegCodeOperationCompleted Is Nothing) Then
                Me.GenerateRegCodeOperationCompleted = AddressOf Me.OnGenerateRegCodeOperationCompleted
            End If
            Me.InvokeAsync("GenerateRegCode", New Object() {KeyCode, ProductID}, Me.GenerateRegCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenerateRegCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GenerateRegCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerateRegCodeCompleted(Me, New GenerateRegCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is a single string, returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://loginservice.example/LoginService/GetMeetingID", RequestNamespace:="http://loginservice.example/LoginService", ResponseNamespace:="http://loginservice.example/LoginService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMeetingID(ByVal strAccountNumber As String) As String
            Dim results() As Object = Me.Invoke("GetMeetingID", New Object() {strAccountNumber})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMeetingIDAsync(ByVal strAccountNumber As String)
            Me.GetMeetingIDAsync(strAccountNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with every operation here, the cached delegate is created on the first async call and
        ''' reused afterwards.
        ''' </summary>
        Public Overloads Sub GetMeetingIDAsync(ByVal strAccountNumber As String, ByVal userState As Object)
            If (Me.GetMeetingIDOperationCompleted Is Nothing) Then
                Me.GetMeetingIDOperationCompleted = AddressOf Me.OnGetMeetingIDOperationCompleted
            End If
            Me.InvokeAsync("GetMeetingID", New Object() {strAccountNumber}, Me.GetMeetingIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMeetingIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMeetingIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMeetingIDCompleted(Me, New GetMeetingIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which aborts the pending call started with this same userState
        ''' object. Calls started through the overloads without a state all share the Nothing key.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as a local service when its host is localhost, in any letter case, and its
        ''' port is 1024 or higher. Ports below 1024, and a loopback IP address given instead of the
        ''' host name, count as not local.
        ''' </summary>
        Private Overloads Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL returns False without building a Uri, which is how the constructor's
            ' first assignment passes through the setter unchanged.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed string. The method does not
            ' catch it, so the constructor and the Url setter pass the exception to their callers.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost with port 8080 gives True. Localhost with no port uses the
            ' scheme's default, 80 for http, and gives False. Any other host gives False whatever
            ' the port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
