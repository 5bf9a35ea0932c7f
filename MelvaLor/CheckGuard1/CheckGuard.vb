' Client proxy that sends each CheckGuard operation to a SOAP web service over HTTP, offering a
' blocking call and an event-based asynchronous call for every operation. Each blocking method
' packs its arguments into an object array in declaration order and hands it to the inherited
' Invoke, which serializes them as the method's SoapDocumentMethod attribute describes and returns
' the response values with the return value at index 0. Each Async overload lazily caches a
' SendOrPostCallback and starts InvokeAsync; when the call finishes, the matching
' On...OperationCompleted handler wraps the raw InvokeCompletedEventArgs in a typed Completed
' event. The constructor reads the endpoint from application settings, and the shadowed Url and
' UseDefaultCredentials properties share one flag so that default credentials are dropped only
' when leaving a local endpoint whose credentials were never set by hand.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CheckGuard1
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and XML namespace that every operation below is
    ''' sent under, and the XmlInclude attributes tell XmlSerializer about MarshalByRefObject and
    ''' TCLocationBaseHelper, so those types can be written or read where a parameter or result is
    ''' declared with a base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CheckGuardSoap", [Namespace]:="http://cyviniainc.com/CheckGuard"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MarshalByRefObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TCLocationBaseHelper))>  _
    Public Class CheckGuard
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for VerifyIDAsync; it stays Nothing until the first asynchronous
        ''' call creates it, and that one delegate is reused for every later call. Each of the other
        ''' ...OperationCompleted fields below follows the same pattern for its own operation.
        ''' </summary>
        Private VerifyIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyIDSimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyCheckSingleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateChecksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsFraudOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCurrentStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyCheckGuardOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompanyInfoDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInfoDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOFACOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOFACQuickOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOFACNewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckOFACSimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Unlike its neighbours, the AddCheck callback leads to an event with plain
        ''' AsyncCompletedEventArgs, because that operation returns no value.
        ''' </summary>
        Private AddCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSalesTaxInfoByZipCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductByUPCOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor turned default credentials on for a local endpoint; it
        ''' becomes True once credentials are decided explicitly, either by the constructor for a
        ''' non-local endpoint or by any assignment through the shadowed UseDefaultCredentials
        ''' property.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run first so that its defaults, including
            ' UseDefaultCredentials = False, exist before the URL and credential logic below
            ' touches them.
            MyBase.New
            ' This goes through the shadowed Url setter while MyBase.Url is still Nothing, so
            ' IsLocalFileSystemWebService returns False for the old URL and the setter's
            ' credential branch is skipped on this first assignment.
            Me.Url = My.MySettings.Default.MelvaLor_CheckGuard1_CheckGuard
            ' For a configured endpoint such as host localhost on port 8080 this is True; on port
            ' 80, or for any other host, it is False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets useDefaultCredentialsSetExplicitly
                ' to True as a side effect, which is why the next line must come after it and
                ' reset the flag to False.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint keeps the base default of no default credentials, and
                ' marking the choice as explicit means the Url setter will never change
                ' credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Because this is Shadows rather than Overrides, the credential logic runs only when the
        ''' proxy is used through a CheckGuard-typed reference; code holding it as a
        ''' SoapHttpClientProtocol reaches the base Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the constructor (not a
                ' caller) enabled credentials, and the new URL is not local. Example: moving from
                ' localhost:8080 to a remote host turns credentials off, while moving from
                ' localhost:8080 to localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly instead of the shadowed one, so the
                    ' flag stays False and a later move back to a local URL is still treated as
                    ' the constructor's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored only after the check, because the condition must examine the
                ' old URL in MyBase.Url before it is replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment is recorded as explicit; as with
        ''' Url, assignments made through a base-typed reference bypass the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the Url setter never again turns default credentials off for this
                ' instance, so the caller's choice survives later endpoint changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event VerifyIDCompleted As VerifyIDCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyIDSimpleCompleted As VerifyIDSimpleCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyCheckCompleted As VerifyCheckCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyCheckSingleCompleted As VerifyCheckSingleCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateChecksCompleted As UpdateChecksCompletedEventHandler
        
        '''<remarks/>
        Public Event IsFraudCompleted As IsFraudCompletedEventHandler
        
        '''<remarks/>
        Public Event RegisterCompleted As RegisterCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCurrentStatusCompleted As GetCurrentStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyCheckGuardCompleted As VerifyCheckGuardCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCompanyInfoDataCompleted As GetCompanyInfoDataCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInfoDataCompleted As GetInfoDataCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckOFACCompleted As CheckOFACCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckOFACQuickCompleted As CheckOFACQuickCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckOFACNewCompleted As CheckOFACNewCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckOFACSimpleCompleted As CheckOFACSimpleCompletedEventHandler
        
        '''<remarks/>
        Public Event AddCheckCompleted As AddCheckCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSalesTaxInfoByZipCodeCompleted As GetSalesTaxInfoByZipCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductByUPCCompleted As GetProductByUPCCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/VerifyID", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyID(ByVal Location As Location, ByVal IDInfo As IDInformation) As IDResults
            ' Invoke finds the SOAP metadata by this method name, so the string must match the
            ' name of the method carrying the attribute; the array order must match the parameter
            ' list, because the serializer maps values by position. A SOAP fault or transport
            ' failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("VerifyID", New Object() {Location, IDInfo})
            ' Index 0 holds the deserialized return value; with Option Strict Off, CType performs
            ' the narrowing cast from Object at run time.
            Return CType(results(0),IDResults)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyIDAsync(ByVal Location As Location, ByVal IDInfo As IDInformation)
            ' Forwards with a Nothing user state, so completions of this overload cannot be told
            ' apart by UserState or cancelled individually by state.
            Me.VerifyIDAsync(Location, IDInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyIDAsync(ByVal Location As Location, ByVal IDInfo As IDInformation, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call only and reused afterwards,
            ' which keeps repeated calls from allocating a new callback each time.
            If (Me.VerifyIDOperationCompleted Is Nothing) Then
                Me.VerifyIDOperationCompleted = AddressOf Me.OnVerifyIDOperationCompleted
            End If
            ' Returns at once; the base class keys pending calls by userState, so two overlapping
            ' calls need distinct state objects, and the result is posted back through the
            ' synchronization context that was current when the call started.
            Me.InvokeAsync("VerifyID", New Object() {Location, IDInfo}, Me.VerifyIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes; arg is the InvokeCompletedEventArgs built by the base
        ''' class.
        ''' </summary>
        Private Sub OnVerifyIDOperationCompleted(ByVal arg As Object)
            ' VerifyIDCompletedEvent is the hidden backing field that Visual Basic creates for the
            ' event, so this test skips building the event arguments when no handler is attached.
            If (Not (Me.VerifyIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are all forwarded unchanged, so handlers
                ' should check Error and Cancelled before using the result.
                RaiseEvent VerifyIDCompleted(Me, New VerifyIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/VerifyIDSimple", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyIDSimple(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String) As String
            ' The ten strings are sent positionally in the same order as the parameters, so
            ' reordering either list would put values into the wrong request elements.
            Dim results() As Object = Me.Invoke("VerifyIDSimple", New Object() {SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState})
            ' The service answers with a single string, which is returned unparsed to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyIDSimpleAsync(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String)
            ' Same values in the same order, plus a Nothing user state.
            Me.VerifyIDSimpleAsync(SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyIDSimpleAsync(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String, ByVal userState As Object)
            ' First asynchronous VerifyIDSimple call creates the callback; later calls reuse it.
            If (Me.VerifyIDSimpleOperationCompleted Is Nothing) Then
                Me.VerifyIDSimpleOperationCompleted = AddressOf Me.OnVerifyIDSimpleOperationCompleted
            End If
            ' The argument array here must stay in step with the one in VerifyIDSimple, since both
            ' feed the same SOAP operation.
            Me.InvokeAsync("VerifyIDSimple", New Object() {SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState}, Me.VerifyIDSimpleOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyIDSimpleOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to VerifyIDSimpleCompleted.
            If (Not (Me.VerifyIDSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to the typed arguments class, which exposes it
                ' to handlers.
                RaiseEvent VerifyIDSimpleCompleted(Me, New VerifyIDSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/VerifyCheck", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCheck(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String) As String
            ' Two objects and two strings go out in parameter order; CheckRecord is serialized by
            ' XmlSerializer along with its public members.
            Dim results() As Object = Me.Invoke("VerifyCheck", New Object() {Location, CheckRecord, CustomerFirst, CustomerLast})
            ' The answer is a plain string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckAsync(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String)
            ' Delegates to the full overload with no user state.
            Me.VerifyCheckAsync(Location, CheckRecord, CustomerFirst, CustomerLast, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckAsync(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal userState As Object)
            ' Lazy one-time creation of the VerifyCheck completion callback.
            If (Me.VerifyCheckOperationCompleted Is Nothing) Then
                Me.VerifyCheckOperationCompleted = AddressOf Me.OnVerifyCheckOperationCompleted
            End If
            ' Starts the request without blocking; the completion runs
            ' OnVerifyCheckOperationCompleted.
            Me.InvokeAsync("VerifyCheck", New Object() {Location, CheckRecord, CustomerFirst, CustomerLast}, Me.VerifyCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyCheckOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event and no argument object.
            If (Not (Me.VerifyCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, including any exception in Error, to VerifyCheckCompleted
                ' handlers.
                RaiseEvent VerifyCheckCompleted(Me, New VerifyCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/VerifyCheckSingle", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCheckSingle(ByVal Location As Location, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double) As String
            ' CheckAmount is a Double, so it goes over the wire as an XML double rather than a
            ' decimal value.
            Dim results() As Object = Me.Invoke("VerifyCheckSingle", New Object() {Location, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount})
            ' Returns the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckSingleAsync(ByVal Location As Location, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double)
            ' Passes Nothing as the user state to the full overload.
            Me.VerifyCheckSingleAsync(Location, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckSingleAsync(ByVal Location As Location, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double, ByVal userState As Object)
            ' Creates the VerifyCheckSingle callback the first time only.
            If (Me.VerifyCheckSingleOperationCompleted Is Nothing) Then
                Me.VerifyCheckSingleOperationCompleted = AddressOf Me.OnVerifyCheckSingleOperationCompleted
            End If
            ' The six values must remain in the same order as the parameters of VerifyCheckSingle.
            Me.InvokeAsync("VerifyCheckSingle", New Object() {Location, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount}, Me.VerifyCheckSingleOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyCheckSingleOperationCompleted(ByVal arg As Object)
            ' Raises nothing when VerifyCheckSingleCompleted has no handlers.
            If (Not (Me.VerifyCheckSingleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in the event's typed arguments.
                RaiseEvent VerifyCheckSingleCompleted(Me, New VerifyCheckSingleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/UpdateChecks", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateChecks(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location) As CheckRecord()
            ' The whole CheckRecord array is sent in one request, followed by the location.
            Dim results() As Object = Me.Invoke("UpdateChecks", New Object() {CheckRecord, LocationInfo})
            ' The reply is cast to a CheckRecord array; it is a new array built from the response,
            ' not the one that was passed in.
            Return CType(results(0),CheckRecord())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateChecksAsync(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location)
            ' Forwards with a Nothing user state.
            Me.UpdateChecksAsync(CheckRecord, LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateChecksAsync(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location, ByVal userState As Object)
            ' Lazily builds the UpdateChecks callback.
            If (Me.UpdateChecksOperationCompleted Is Nothing) Then
                Me.UpdateChecksOperationCompleted = AddressOf Me.OnUpdateChecksOperationCompleted
            End If
            ' Same argument order as the blocking UpdateChecks, array first.
            Me.InvokeAsync("UpdateChecks", New Object() {CheckRecord, LocationInfo}, Me.UpdateChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateChecksOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before doing any work.
            If (Not (Me.UpdateChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw results, error, cancel flag and user state.
                RaiseEvent UpdateChecksCompleted(Me, New UpdateChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/IsFraud", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFraud(ByVal LocationInfo As Location) As Boolean
            ' Only the location is sent; the operation returns a single flag.
            Dim results() As Object = Me.Invoke("IsFraud", New Object() {LocationInfo})
            ' The Object in index 0 is converted to Boolean at run time.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsFraudAsync(ByVal LocationInfo As Location)
            ' Uses no user state.
            Me.IsFraudAsync(LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsFraudAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            ' First call creates the IsFraud callback; it is cached after that.
            If (Me.IsFraudOperationCompleted Is Nothing) Then
                Me.IsFraudOperationCompleted = AddressOf Me.OnIsFraudOperationCompleted
            End If
            ' Begins the IsFraud call asynchronously.
            Me.InvokeAsync("IsFraud", New Object() {LocationInfo}, Me.IsFraudOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsFraudOperationCompleted(ByVal arg As Object)
            ' Nothing happens when IsFraudCompleted has no handlers.
            If (Not (Me.IsFraudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion through to IsFraudCompleted handlers.
                RaiseEvent IsFraudCompleted(Me, New IsFraudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/Register", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register(ByVal LocationInfo As Location) As String
            ' Sends the location alone and returns the service's string reply.
            Dim results() As Object = Me.Invoke("Register", New Object() {LocationInfo})
            ' The reply is returned as the raw string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegisterAsync(ByVal LocationInfo As Location)
            ' Forwards with a Nothing user state.
            Me.RegisterAsync(LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegisterAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            ' Creates the Register callback on first use.
            If (Me.RegisterOperationCompleted Is Nothing) Then
                Me.RegisterOperationCompleted = AddressOf Me.OnRegisterOperationCompleted
            End If
            ' Starts Register without waiting for the reply.
            Me.InvokeAsync("Register", New Object() {LocationInfo}, Me.RegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterOperationCompleted(ByVal arg As Object)
            ' The backing-field test avoids building arguments for an unobserved event.
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RegisterCompleted with the unmodified completion data.
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/GetCurrentStatus", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentStatus(ByVal LocationInfo As Location) As sAccountStatus
            ' The response is deserialized into an sAccountStatus object.
            Dim results() As Object = Me.Invoke("GetCurrentStatus", New Object() {LocationInfo})
            ' Casts the single returned value to sAccountStatus.
            Return CType(results(0),sAccountStatus)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCurrentStatusAsync(ByVal LocationInfo As Location)
            ' No user state is attached to this overload's call.
            Me.GetCurrentStatusAsync(LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCurrentStatusAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            ' Lazily creates the GetCurrentStatus callback.
            If (Me.GetCurrentStatusOperationCompleted Is Nothing) Then
                Me.GetCurrentStatusOperationCompleted = AddressOf Me.OnGetCurrentStatusOperationCompleted
            End If
            ' Asynchronous form of GetCurrentStatus with the same single argument.
            Me.InvokeAsync("GetCurrentStatus", New Object() {LocationInfo}, Me.GetCurrentStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentStatusOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.GetCurrentStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancellation and state to GetCurrentStatusCompleted
                ' handlers.
                RaiseEvent GetCurrentStatusCompleted(Me, New GetCurrentStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/VerifyCheckGuard", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCheckGuard(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location) As CheckRecord
            ' The routing and account strings are sent ahead of the location, matching the
            ' parameter order.
            Dim results() As Object = Me.Invoke("VerifyCheckGuard", New Object() {RoutingNo, AccountNo, LocationInfo})
            ' The reply is deserialized into one CheckRecord.
            Return CType(results(0),CheckRecord)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckGuardAsync(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location)
            ' Forwards with no user state.
            Me.VerifyCheckGuardAsync(RoutingNo, AccountNo, LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VerifyCheckGuardAsync(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location, ByVal userState As Object)
            ' Creates the VerifyCheckGuard callback once.
            If (Me.VerifyCheckGuardOperationCompleted Is Nothing) Then
                Me.VerifyCheckGuardOperationCompleted = AddressOf Me.OnVerifyCheckGuardOperationCompleted
            End If
            ' Same three arguments in the same order as the blocking call.
            Me.InvokeAsync("VerifyCheckGuard", New Object() {RoutingNo, AccountNo, LocationInfo}, Me.VerifyCheckGuardOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyCheckGuardOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing is raised.
            If (Not (Me.VerifyCheckGuardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps and raises the VerifyCheckGuard completion.
                RaiseEvent VerifyCheckGuardCompleted(Me, New VerifyCheckGuardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/GetCompanyInfoData", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyInfoData(ByVal LocationInfo As Location, ByVal CompanyName As String) As sInfoData
            ' Location first, then the company name string.
            Dim results() As Object = Me.Invoke("GetCompanyInfoData", New Object() {LocationInfo, CompanyName})
            ' Returns the deserialized sInfoData.
            Return CType(results(0),sInfoData)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCompanyInfoDataAsync(ByVal LocationInfo As Location, ByVal CompanyName As String)
            ' Passes Nothing as the user state.
            Me.GetCompanyInfoDataAsync(LocationInfo, CompanyName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCompanyInfoDataAsync(ByVal LocationInfo As Location, ByVal CompanyName As String, ByVal userState As Object)
            ' Lazily builds the GetCompanyInfoData callback.
            If (Me.GetCompanyInfoDataOperationCompleted Is Nothing) Then
                Me.GetCompanyInfoDataOperationCompleted = AddressOf Me.OnGetCompanyInfoDataOperationCompleted
            End If
            ' Starts the lookup without blocking.
            Me.InvokeAsync("GetCompanyInfoData", New Object() {LocationInfo, CompanyName}, Me.GetCompanyInfoDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCompanyInfoDataOperationCompleted(ByVal arg As Object)
            ' Returns early when there are no handlers.
            If (Not (Me.GetCompanyInfoDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion to GetCompanyInfoDataCompleted handlers.
                RaiseEvent GetCompanyInfoDataCompleted(Me, New GetCompanyInfoDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/GetInfoData", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoData(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String) As sInfoData
            ' Shares its sInfoData result type with GetCompanyInfoData but takes routing and
            ' account numbers instead of a company name.
            Dim results() As Object = Me.Invoke("GetInfoData", New Object() {LocationInfo, RoutingNumber, AccountNumber})
            ' Casts index 0 to sInfoData.
            Return CType(results(0),sInfoData)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInfoDataAsync(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String)
            ' No user state for this overload.
            Me.GetInfoDataAsync(LocationInfo, RoutingNumber, AccountNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInfoDataAsync(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal userState As Object)
            ' Creates the GetInfoData callback on first use.
            If (Me.GetInfoDataOperationCompleted Is Nothing) Then
                Me.GetInfoDataOperationCompleted = AddressOf Me.OnGetInfoDataOperationCompleted
            End If
            ' Argument order matches GetInfoData: location, routing number, account number.
            Me.InvokeAsync("GetInfoData", New Object() {LocationInfo, RoutingNumber, AccountNumber}, Me.GetInfoDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInfoDataOperationCompleted(ByVal arg As Object)
            ' Skips work when GetInfoDataCompleted is unobserved.
            If (Not (Me.GetInfoDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetInfoDataCompleted with the raw completion values.
                RaiseEvent GetInfoDataCompleted(Me, New GetInfoDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/CheckOFAC", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFAC(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location) As sOFACData
            ' The bank name sits between the customer names and the location, matching the
            ' parameter list.
            Dim results() As Object = Me.Invoke("CheckOFAC", New Object() {CustomerFirst, CustomerLast, BankName, LocationInfo})
            ' Returns one sOFACData result.
            Return CType(results(0),sOFACData)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckOFACAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location)
            ' Forwards with a Nothing user state.
            Me.CheckOFACAsync(CustomerFirst, CustomerLast, BankName, LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckOFACAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location, ByVal userState As Object)
            ' Lazily creates the CheckOFAC callback.
            If (Me.CheckOFACOperationCompleted Is Nothing) Then
                Me.CheckOFACOperationCompleted = AddressOf Me.OnCheckOFACOperationCompleted
            End If
            ' Begins CheckOFAC asynchronously with the same argument order.
            Me.InvokeAsync("CheckOFAC", New Object() {CustomerFirst, CustomerLast, BankName, LocationInfo}, Me.CheckOFACOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckOFACOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without subscribers.
            If (Not (Me.CheckOFACCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the CheckOFAC outcome to its handlers.
                RaiseEvent CheckOFACCompleted(Me, New CheckOFACCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/CheckOFACQuick", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACQuick(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location) As Boolean
            ' Sends only names and location and reduces the answer to a Boolean.
            Dim results() As Object = Me.Invoke("CheckOFACQuick", New Object() {CustomerFirst, CustomerLast, LocationInfo})
            ' Converts the returned Object to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckOFACQuickAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location)
            ' Uses no user state.
            Me.CheckOFACQuickAsync(CustomerFirst, CustomerLast, LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckOFACQuickAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location, ByVal userState As Object)
            ' Creates the CheckOFACQuick callback once.
            If (Me.CheckOFACQuickOperationCompleted Is Nothing) Then
                Me.CheckOFACQuickOperationCompleted = AddressOf Me.OnCheckOFACQuickOperationCompleted
            End If
            ' Starts the quick check without waiting.
            Me.InvokeAsync("CheckOFACQuick", New Object() {CustomerFirst, CustomerLast, LocationInfo}, Me.CheckOFACQuickOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckOFACQuickOperationCompleted(ByVal arg As Object)
            ' Early exit when there are no handlers.
            If (Not (Me.CheckOFACQuickCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CheckOFACQuickCompleted with the raw results.
                RaiseEvent CheckOFACQuickCompleted(Me, New CheckOFACQuickCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/CheckOFACNew", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACNew(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> sOFACData()
            ' Unlike CheckOFAC this returns an array; the XmlArrayItem attribute marks its items
            ' as non-nullable, so the serializer expects no nil entries inside the array.
            Dim results() As Object = Me.Invoke("CheckOFACNew", New Object() {CustomerFirst, CustomerLast, LocationInfo})
            ' Casts index 0 to an sOFACData array.
            Return CType(results(0),sOFACData())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckOFACNewAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location)
            ' Forwards with a Nothing user state.
            Me.CheckOFACNewAsync(CustomerFirst, CustomerLast, LocationInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckOFACNewAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location, ByVal userState As Object)
            ' Lazily creates the CheckOFACNew callback.
            If (Me.CheckOFACNewOperationCompleted Is Nothing) Then
                Me.CheckOFACNewOperationCompleted = AddressOf Me.OnCheckOFACNewOperationCompleted
            End If
            ' Same three arguments, same order, as CheckOFACNew.
            Me.InvokeAsync("CheckOFACNew", New Object() {CustomerFirst, CustomerLast, LocationInfo}, Me.CheckOFACNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckOFACNewOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.CheckOFACNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the array result through to CheckOFACNewCompleted handlers.
                RaiseEvent CheckOFACNewCompleted(Me, New CheckOFACNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/CheckOFACSimple", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACSimple(ByVal CustomerFirst As String, ByVal CustomerLast As String) As String
            ' The only check here that takes no location; just the two names are sent.
            Dim results() As Object = Me.Invoke("CheckOFACSimple", New Object() {CustomerFirst, CustomerLast})
            ' Returns the reply as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckOFACSimpleAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String)
            ' Forwards with no user state.
            Me.CheckOFACSimpleAsync(CustomerFirst, CustomerLast, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckOFACSimpleAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal userState As Object)
            ' Creates the CheckOFACSimple callback on first use.
            If (Me.CheckOFACSimpleOperationCompleted Is Nothing) Then
                Me.CheckOFACSimpleOperationCompleted = AddressOf Me.OnCheckOFACSimpleOperationCompleted
            End If
            ' Starts CheckOFACSimple without blocking.
            Me.InvokeAsync("CheckOFACSimple", New Object() {CustomerFirst, CustomerLast}, Me.CheckOFACSimpleOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckOFACSimpleOperationCompleted(ByVal arg As Object)
            ' No subscribers, nothing raised.
            If (Not (Me.CheckOFACSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CheckOFACSimpleCompleted with the raw completion data.
                RaiseEvent CheckOFACSimpleCompleted(Me, New CheckOFACSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/AddCheck", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddCheck(ByVal oCheckRecord As CheckRecord)
            ' The only operation here with no return value, so the array Invoke returns is
            ' ignored; failures still arrive as exceptions.
            Me.Invoke("AddCheck", New Object() {oCheckRecord})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddCheckAsync(ByVal oCheckRecord As CheckRecord)
            ' Passes Nothing as the user state.
            Me.AddCheckAsync(oCheckRecord, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddCheckAsync(ByVal oCheckRecord As CheckRecord, ByVal userState As Object)
            ' Lazily creates the AddCheck callback.
            If (Me.AddCheckOperationCompleted Is Nothing) Then
                Me.AddCheckOperationCompleted = AddressOf Me.OnAddCheckOperationCompleted
            End If
            ' Starts AddCheck asynchronously; completion goes to OnAddCheckOperationCompleted.
            Me.InvokeAsync("AddCheck", New Object() {oCheckRecord}, Me.AddCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddCheckOperationCompleted(ByVal arg As Object)
            ' Returns early when AddCheckCompleted has no handlers.
            If (Not (Me.AddCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the framework's AsyncCompletedEventArgs and drops invokeArgs.Results, since
                ' there is no result to pass on; handlers see only Error, Cancelled and UserState.
                RaiseEvent AddCheckCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/GetSalesTaxInfoByZipCode", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSalesTaxInfoByZipCode(ByVal ZipCode As String) As DataSet
            ' Sends the ZIP code string; the reply carries a DataSet, which the serializer
            ' rebuilds from its embedded schema and data.
            Dim results() As Object = Me.Invoke("GetSalesTaxInfoByZipCode", New Object() {ZipCode})
            ' Casts the rebuilt object to DataSet.
            Return CType(results(0),DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSalesTaxInfoByZipCodeAsync(ByVal ZipCode As String)
            ' Forwards with a Nothing user state.
            Me.GetSalesTaxInfoByZipCodeAsync(ZipCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSalesTaxInfoByZipCodeAsync(ByVal ZipCode As String, ByVal userState As Object)
            ' Creates the GetSalesTaxInfoByZipCode callback once.
            If (Me.GetSalesTaxInfoByZipCodeOperationCompleted Is Nothing) Then
                Me.GetSalesTaxInfoByZipCodeOperationCompleted = AddressOf Me.OnGetSalesTaxInfoByZipCodeOperationCompleted
            End If
            ' Asynchronous form taking the same single ZIP code.
            Me.InvokeAsync("GetSalesTaxInfoByZipCode", New Object() {ZipCode}, Me.GetSalesTaxInfoByZipCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSalesTaxInfoByZipCodeOperationCompleted(ByVal arg As Object)
            ' Skips work when nobody subscribed.
            If (Not (Me.GetSalesTaxInfoByZipCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the DataSet result and status to the typed event.
                RaiseEvent GetSalesTaxInfoByZipCodeCompleted(Me, New GetSalesTaxInfoByZipCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://cyviniainc.com/CheckGuard/GetProductByUPC", RequestNamespace:="http://cyviniainc.com/CheckGuard", ResponseNamespace:="http://cyviniainc.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductByUPC(ByVal UPCCode As String) As Product
            ' Sends the UPC string and expects a Product back.
            Dim results() As Object = Me.Invoke("GetProductByUPC", New Object() {UPCCode})
            ' Casts index 0 to Product.
            Return CType(results(0),Product)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductByUPCAsync(ByVal UPCCode As String)
            ' No user state for this overload.
            Me.GetProductByUPCAsync(UPCCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductByUPCAsync(ByVal UPCCode As String, ByVal userState As Object)
            ' Lazily creates the GetProductByUPC callback.
            If (Me.GetProductByUPCOperationCompleted Is Nothing) Then
                Me.GetProductByUPCOperationCompleted = AddressOf Me.OnGetProductByUPCOperationCompleted
            End If
            ' Starts the product lookup without blocking.
            Me.InvokeAsync("GetProductByUPC", New Object() {UPCCode}, Me.GetProductByUPCOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductByUPCOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without subscribers.
            If (Not (Me.GetProductByUPCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetProductByUPCCompleted with the raw completion values.
                RaiseEvent GetProductByUPCCompleted(Me, New GetProductByUPCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is Protected, so this public Shadows wrapper is what lets
            ' callers cancel a pending call; it matches by the userState given to the Async
            ' overload, and the cancelled call's Completed event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides "local" purely from the URL text: the host must be localhost and the port at
        ''' least 1024. Both the constructor and the Url setter rely on this test.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is rejected before parsing, which is what lets the constructor's first Url
            ' assignment pass while MyBase.Url is still unset.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a string that isn't an absolute
            ' URI, and that exception reaches the constructor or Url setter that called this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
