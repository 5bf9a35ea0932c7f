Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CheckGuard1
    
    ''' <summary>
    ''' XmlInclude makes TCLocationBaseHelper known to the serializer, so an instance of it can be
    ''' written or read in place of a declared parameter type. DebuggerStepThrough makes the
    ''' debugger step over the members of this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(TCLocationBaseHelper)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CheckGuardSoap", [Namespace]:="http://belmevik.com/CheckGuard")>  _
    Public Class CheckGuard
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation, each created lazily by the matching Async method.
        ''' </summary>
        Private VerifySingleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyIDSimpleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyCheckOperationCompleted As System.Threading.SendOrPostCallback
        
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
        
        Private AddCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSalesTaxInfoByZipCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as chosen by a caller. Only the Url setter
        ''' reads it, to decide whether it may clear the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds a ready-to-use proxy. The constructor runs in a fixed order: base setup, then the
        ''' configured address, then the credential decision that depends on that address. Both
        ''' assignments go through the shadowed Url and UseDefaultCredentials members below, not the
        ''' base ones, so their extra bookkeeping runs during construction too.
        ''' </summary>
        Public Sub New()
            ' The base constructor must run before any property is touched, because Url and
            ' UseDefaultCredentials both read and write state held by the base class.
            MyBase.New
            ' The endpoint is read from application settings, so the service address can be
            ' changed in the configuration file without rebuilding. The same setting decides the
            ' credential behaviour below.
            Me.Url = My.MySettings.Default.CheckGuardAPI_CheckGuard1_CheckGuard
            ' A local development server is given the logged-on Windows identity, so default
            ' credentials are switched on here. The flag is left False so that a later move to a
            ' remote address through Url switches them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' also sets useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' The flag is put back to False straight after the setter raised it. Without this
                ' line, the constructor's own choice would count as a caller's choice. A proxy
                ' built for a localhost address would then keep sending the Windows identity even
                ' after Url is moved to a remote address.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote starting address the flag is set as if a caller had chosen. The Url
                ' setter then never resets credentials for this instance, even if it is pointed at
                ' localhost and back.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, not Overrides. Code that holds this proxy through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference sets the base Url directly and
        ''' skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' There is no separate stored copy of the address. Reading through this property
                ' or through a base-class reference always gives the same value.
                Return MyBase.Url
            End Get
            Set
                ' The old address is read from MyBase.Url before the new one is assigned, so the
                ' test compares where the proxy was pointing with where it is going. Default
                ' credentials are cleared only when three things hold: the proxy is moving away
                ' from a local development server, the new address is not one, and no caller has
                ' set UseDefaultCredentials. A value the caller set survives every later address
                ' change.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used on purpose. Going through Me.UseDefaultCredentials would
                    ' raise the explicit flag and stop any later automatic change. Trace: a proxy
                    ' built with a port 8080 localhost address has the flag False. Setting Url to
                    ' a remote address then finds the old address local, the flag False and the
                    ' new address not local, so credentials are cleared.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso stops at the first False. So the new value is parsed by
                ' IsLocalFileSystemWebService only when the old address was local and the flag is
                ' still False. In every other case the value reaches MyBase.Url without passing
                ' through that parse.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. Setting UseDefaultCredentials through a base-class reference does not mark
        ''' it as explicit, so the Url setter may still clear it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading the value has no side effect. Only the setter marks the choice as
                ' explicit.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag is raised. If the base setter throws,
                ' the flag keeps its earlier state.
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as a caller choice, even one that repeats the current
                ' value. That pins the setting against later Url changes for the life of this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each operation has one Completed event. Its private On...OperationCompleted method
        ''' raises it only when the compiler-generated backing field, here
        ''' VerifySingleCompletedEvent, is not Nothing. That means at least one handler is attached
        ''' when the call completes.
        ''' </summary>
        Public Event VerifySingleCompleted As VerifySingleCompletedEventHandler
        
        Public Event VerifyIDCompleted As VerifyIDCompletedEventHandler
        
        Public Event VerifyIDSimpleCompleted As VerifyIDSimpleCompletedEventHandler
        
        Public Event VerifyCheckCompleted As VerifyCheckCompletedEventHandler
        
        ''' <summary>
        ''' UpdateChecksCompleted carries the array of records sent back by the service, wrapped in
        ''' UpdateChecksCompletedEventArgs.
        ''' </summary>
        Public Event UpdateChecksCompleted As UpdateChecksCompletedEventHandler
        
        Public Event IsFraudCompleted As IsFraudCompletedEventHandler
        
        Public Event RegisterCompleted As RegisterCompletedEventHandler
        
        Public Event GetCurrentStatusCompleted As GetCurrentStatusCompletedEventHandler
        
        Public Event VerifyCheckGuardCompleted As VerifyCheckGuardCompletedEventHandler
        
        Public Event GetCompanyInfoDataCompleted As GetCompanyInfoDataCompletedEventHandler
        
        Public Event GetInfoDataCompleted As GetInfoDataCompletedEventHandler
        
        Public Event CheckOFACCompleted As CheckOFACCompletedEventHandler
        
        Public Event CheckOFACQuickCompleted As CheckOFACQuickCompletedEventHandler
        
        Public Event CheckOFACNewCompleted As CheckOFACNewCompletedEventHandler
        
        Public Event CheckOFACSimpleCompleted As CheckOFACSimpleCompletedEventHandler
        
        ''' <summary>
        ''' The method that raises AddCheckCompleted passes plain AsyncCompletedEventArgs, because
        ''' AddCheck returns no value.
        ''' </summary>
        Public Event AddCheckCompleted As AddCheckCompletedEventHandler
        
        Public Event GetSalesTaxInfoByZipCodeCompleted As GetSalesTaxInfoByZipCodeCompletedEventHandler
        
        ''' <summary>
        ''' The action string is sent as the SOAPAction header, and the request and response
        ''' namespaces qualify the wrapper elements. All three must match what the service declares
        ''' for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/VerifySingle", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifySingle(ByVal UID As String, ByVal UserID As String, ByVal Password As String, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double) As String
            ' Invoke returns the response values in order, and element 0 is the return value. The
            ' array order must follow the parameter list. With the Wrapped style each parameter
            ' name becomes the XML element name in the request, so renaming a parameter changes
            ' the message the service receives.
            Dim results() As Object = Me.Invoke("VerifySingle", New Object() {UID, UserID, Password, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount})
            ' CType leaves a Nothing result as Nothing. If the response carries no value, the
            ' caller gets Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. A caller that runs several VerifySingle calls
        ''' at once should use the longer overload with a distinct state object per call. That
        ''' object comes back as UserState in the event args, so each result can be matched to its
        ''' request.
        ''' </summary>
        Public Overloads Sub VerifySingleAsync(ByVal UID As String, ByVal UserID As String, ByVal Password As String, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double)
            Me.VerifySingleAsync(UID, UserID, Password, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is queued. The string result reaches the caller only
        ''' through VerifySingleCompleted handlers, never as a return value.
        ''' </summary>
        Public Overloads Sub VerifySingleAsync(ByVal UID As String, ByVal UserID As String, ByVal Password As String, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal CheckAmount As Double, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and reused by every
            ' later one for this operation. The same pattern repeats for each operation below.
            If (Me.VerifySingleOperationCompleted Is Nothing) Then
                Me.VerifySingleOperationCompleted = AddressOf Me.OnVerifySingleOperationCompleted
            End If
            ' The base class captures the caller's synchronization context when the call starts.
            ' In a Windows Forms app, a call started on the UI thread raises its completed event
            ' back on that thread. userState is the object CancelAsync uses to find this pending
            ' call.
            Me.InvokeAsync("VerifySingle", New Object() {UID, UserID, Password, CustomerFirst, CustomerLast, RoutingNumber, AccountNumber, CheckAmount}, Me.VerifySingleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The single Object parameter comes from the SendOrPostCallback signature. The base class
        ''' always passes an InvokeCompletedEventArgs here, which is why the cast below can assume
        ''' that type.
        ''' </summary>
        Private Sub OnVerifySingleOperationCompleted(ByVal arg As Object)
            ' With no handler attached the completion is dropped, errors included. A
            ' VerifySingleCompleted handler must be subscribed before the call starts if its
            ' outcome matters.
            If (Not (Me.VerifySingleCompletedEvent) Is Nothing) Then
                ' Server faults and transport errors are not thrown on this path. They arrive in
                ' invokeArgs.Error along with the cancellation flag, so every handler has to check
                ' them itself.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to VerifySingleCompletedEventArgs as it is.
                ' Element 0 holds the string the synchronous VerifySingle would have returned.
                RaiseEvent VerifySingleCompleted(Me, New VerifySingleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Location and IDInfo are complex types. The XML serializer writes each one as an element
        ''' named after its parameter, and fills that element from the object's public fields and
        ''' properties.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/VerifyID", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyID(ByVal Location As Location, ByVal IDInfo As IDInformation) As IDResults
            ' Invoke blocks the calling thread until the response arrives or the base Timeout
            ' elapses. A SOAP fault from the service surfaces as a SoapException and a network
            ' failure as a WebException. This method catches neither.
            Dim results() As Object = Me.Invoke("VerifyID", New Object() {Location, IDInfo})
            ' The IDResults object is built fresh from the response XML. It shares nothing with
            ' the Location or IDInformation objects passed in.
            Return CType(results(0),IDResults)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VerifyIDAsync(ByVal Location As Location, ByVal IDInfo As IDInformation)
            Me.VerifyIDAsync(Location, IDInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as VerifySingleAsync. The delegate is stored in
        ''' VerifyIDOperationCompleted so that every VerifyID call reuses one instance.
        ''' </summary>
        Public Overloads Sub VerifyIDAsync(ByVal Location As Location, ByVal IDInfo As IDInformation, ByVal userState As Object)
            If (Me.VerifyIDOperationCompleted Is Nothing) Then
                Me.VerifyIDOperationCompleted = AddressOf Me.OnVerifyIDOperationCompleted
            End If
            Me.InvokeAsync("VerifyID", New Object() {Location, IDInfo}, Me.VerifyIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when VerifyIDAsync was called. Handlers attached to
        ''' VerifyIDCompleted therefore run there too.
        ''' </summary>
        Private Sub OnVerifyIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is set, the Results array may hold nothing usable. Handlers should
                ' check Error and Cancelled before reading the result from
                ' VerifyIDCompletedEventArgs.
                RaiseEvent VerifyIDCompleted(Me, New VerifyIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All ten values are strings and go in declaration order. Invoke matches array positions
        ''' to parameters, so swapping City and State in the array below would send the city value
        ''' inside the State element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/VerifyIDSimple", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyIDSimple(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String) As String
            ' Each Nothing argument is passed through to the serializer as Nothing. Whether the
            ' service treats an omitted value as blank or rejects it is decided on the server, not
            ' here.
            Dim results() As Object = Me.Invoke("VerifyIDSimple", New Object() {SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub VerifyIDSimpleAsync(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String)
            Me.VerifyIDSimpleAsync(SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState, Nothing)
        End Sub
        
        ''' <summary>
        ''' Ten values plus the state object. The array passed to InvokeAsync must keep the same
        ''' order as the synchronous call's array.
        ''' </summary>
        Public Overloads Sub VerifyIDSimpleAsync(ByVal SSN As String, ByVal FirstName As String, ByVal LastName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Phone As String, ByVal DLNumber As String, ByVal DLState As String, ByVal userState As Object)
            If (Me.VerifyIDSimpleOperationCompleted Is Nothing) Then
                Me.VerifyIDSimpleOperationCompleted = AddressOf Me.OnVerifyIDSimpleOperationCompleted
            End If
            Me.InvokeAsync("VerifyIDSimple", New Object() {SSN, FirstName, LastName, Address, City, State, ZipCode, Phone, DLNumber, DLState}, Me.VerifyIDSimpleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for VerifyIDSimple. It follows the same null check and argument
        ''' wrapping as the other operations.
        ''' </summary>
        Private Sub OnVerifyIDSimpleOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyIDSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyIDSimpleCompleted(Me, New VerifyIDSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' VerifyCheck mixes two complex objects, Location and CheckRecord, with two plain strings.
        ''' Each value becomes its own child element of the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/VerifyCheck", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCheck(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String) As String
            ' The method name string must match the VB method name exactly. Invoke looks the
            ' method up by that name to read its SOAP attribute, so renaming VerifyCheck without
            ' changing the string breaks the call.
            Dim results() As Object = Me.Invoke("VerifyCheck", New Object() {Location, CheckRecord, CustomerFirst, CustomerLast})
            ' The service's answer is returned as a plain string. No further parsing happens in
            ' this class.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub VerifyCheckAsync(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String)
            Me.VerifyCheckAsync(Location, CheckRecord, CustomerFirst, CustomerLast, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array mirrors the synchronous call: Location, CheckRecord, then first and
        ''' last name.
        ''' </summary>
        Public Overloads Sub VerifyCheckAsync(ByVal Location As Location, ByVal CheckRecord As CheckRecord, ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal userState As Object)
            If (Me.VerifyCheckOperationCompleted Is Nothing) Then
                Me.VerifyCheckOperationCompleted = AddressOf Me.OnVerifyCheckOperationCompleted
            End If
            Me.InvokeAsync("VerifyCheck", New Object() {Location, CheckRecord, CustomerFirst, CustomerLast}, Me.VerifyCheckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VerifyCheckCompleted only when a handler exists at completion time.
        ''' </summary>
        Private Sub OnVerifyCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyCheckCompleted(Me, New VerifyCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UpdateChecks sends a whole array of CheckRecord objects in one request, serialized as a
        ''' single array element named CheckRecord, with LocationInfo alongside.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/UpdateChecks", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateChecks(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location) As CheckRecord()
            ' The array is one slot of the object array, not spread across it. The request
            ' therefore has exactly two parameters, whatever the record count.
            Dim results() As Object = Me.Invoke("UpdateChecks", New Object() {CheckRecord, LocationInfo})
            ' The returned array is deserialized anew from the response, so it is a different
            ' array from the one passed in. Changes made by the service appear only in the
            ' returned records.
            Return CType(results(0),CheckRecord())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateChecksAsync(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location)
            Me.UpdateChecksAsync(CheckRecord, LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same array reference is stored in the argument list when the call is queued.
        ''' Changing its records after this call returns, but before the request is written, may
        ''' change what is sent.
        ''' </summary>
        Public Overloads Sub UpdateChecksAsync(ByVal CheckRecord() As CheckRecord, ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.UpdateChecksOperationCompleted Is Nothing) Then
                Me.UpdateChecksOperationCompleted = AddressOf Me.OnUpdateChecksOperationCompleted
            End If
            Me.InvokeAsync("UpdateChecks", New Object() {CheckRecord, LocationInfo}, Me.UpdateChecksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for UpdateChecks. The returned records are reached through
        ''' UpdateChecksCompletedEventArgs.
        ''' </summary>
        Private Sub OnUpdateChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateChecksCompleted(Me, New UpdateChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsFraud takes only the Location and returns a single Boolean answer from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/IsFraud", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFraud(ByVal LocationInfo As Location) As Boolean
            ' One-element argument array. The wrapped request holds just the LocationInfo element.
            Dim results() As Object = Me.Invoke("IsFraud", New Object() {LocationInfo})
            ' CType turns Nothing into False for a Boolean, so a missing result reads as False
            ' here.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub IsFraudAsync(ByVal LocationInfo As Location)
            Me.IsFraudAsync(LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Boolean result is read later from IsFraudCompletedEventArgs, not returned here.
        ''' </summary>
        Public Overloads Sub IsFraudAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.IsFraudOperationCompleted Is Nothing) Then
                Me.IsFraudOperationCompleted = AddressOf Me.OnIsFraudOperationCompleted
            End If
            Me.InvokeAsync("IsFraud", New Object() {LocationInfo}, Me.IsFraudOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for IsFraud. Errors arrive in the args, not as exceptions.
        ''' </summary>
        Private Sub OnIsFraudOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsFraudCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsFraudCompleted(Me, New IsFraudCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Register sends the Location and gets back a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/Register", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register(ByVal LocationInfo As Location) As String
            ' Blocks like every synchronous call in this class. Calling it from a UI thread
            ' freezes that thread until the response or the Timeout.
            Dim results() As Object = Me.Invoke("Register", New Object() {LocationInfo})
            ' A Nothing response is returned as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub RegisterAsync(ByVal LocationInfo As Location)
            Me.RegisterAsync(LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy callback creation, then the same single-argument array as Register.
        ''' </summary>
        Public Overloads Sub RegisterAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.RegisterOperationCompleted Is Nothing) Then
                Me.RegisterOperationCompleted = AddressOf Me.OnRegisterOperationCompleted
            End If
            Me.InvokeAsync("Register", New Object() {LocationInfo}, Me.RegisterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for Register. Checks for handlers, then wraps the results.
        ''' </summary>
        Private Sub OnRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCurrentStatus returns an sAccountStatus built from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/GetCurrentStatus", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentStatus(ByVal LocationInfo As Location) As sAccountStatus
            ' The LocationInfo object is the only request value.
            Dim results() As Object = Me.Invoke("GetCurrentStatus", New Object() {LocationInfo})
            ' The cast expects element 0 to be an sAccountStatus. The serializer creates that type
            ' from the response element declared for this operation.
            Return CType(results(0),sAccountStatus)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCurrentStatusAsync(ByVal LocationInfo As Location)
            Me.GetCurrentStatusAsync(LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result reaches GetCurrentStatusCompleted handlers only.
        ''' </summary>
        Public Overloads Sub GetCurrentStatusAsync(ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.GetCurrentStatusOperationCompleted Is Nothing) Then
                Me.GetCurrentStatusOperationCompleted = AddressOf Me.OnGetCurrentStatusOperationCompleted
            End If
            Me.InvokeAsync("GetCurrentStatus", New Object() {LocationInfo}, Me.GetCurrentStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for GetCurrentStatus.
        ''' </summary>
        Private Sub OnGetCurrentStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCurrentStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCurrentStatusCompleted(Me, New GetCurrentStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameter order here is routing number, account number, then Location. That differs from
        ''' GetInfoData, which puts Location first, so calls should not be copied between the two
        ''' without reordering.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/VerifyCheckGuard", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyCheckGuard(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location) As CheckRecord
            ' The array keeps RoutingNo, AccountNo, LocationInfo in declaration order, matching
            ' the parameter names the service expects.
            Dim results() As Object = Me.Invoke("VerifyCheckGuard", New Object() {RoutingNo, AccountNo, LocationInfo})
            ' Returns a single CheckRecord built from the response. It is separate from any record
            ' the caller holds.
            Return CType(results(0),CheckRecord)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub VerifyCheckGuardAsync(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location)
            Me.VerifyCheckGuardAsync(RoutingNo, AccountNo, LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same argument order as the synchronous call.
        ''' </summary>
        Public Overloads Sub VerifyCheckGuardAsync(ByVal RoutingNo As String, ByVal AccountNo As String, ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.VerifyCheckGuardOperationCompleted Is Nothing) Then
                Me.VerifyCheckGuardOperationCompleted = AddressOf Me.OnVerifyCheckGuardOperationCompleted
            End If
            Me.InvokeAsync("VerifyCheckGuard", New Object() {RoutingNo, AccountNo, LocationInfo}, Me.VerifyCheckGuardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for VerifyCheckGuard.
        ''' </summary>
        Private Sub OnVerifyCheckGuardOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyCheckGuardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyCheckGuardCompleted(Me, New VerifyCheckGuardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCompanyInfoData looks up by company name and returns the same sInfoData type as
        ''' GetInfoData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/GetCompanyInfoData", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyInfoData(ByVal LocationInfo As Location, ByVal CompanyName As String) As sInfoData
            ' Location comes first, then CompanyName, in both the declaration and the array.
            Dim results() As Object = Me.Invoke("GetCompanyInfoData", New Object() {LocationInfo, CompanyName})
            ' A new sInfoData is built from the response for each call.
            Return CType(results(0),sInfoData)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCompanyInfoDataAsync(ByVal LocationInfo As Location, ByVal CompanyName As String)
            Me.GetCompanyInfoDataAsync(LocationInfo, CompanyName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own callback field, GetCompanyInfoDataOperationCompleted, so its completions
        ''' never reach GetInfoData handlers even though both return sInfoData.
        ''' </summary>
        Public Overloads Sub GetCompanyInfoDataAsync(ByVal LocationInfo As Location, ByVal CompanyName As String, ByVal userState As Object)
            If (Me.GetCompanyInfoDataOperationCompleted Is Nothing) Then
                Me.GetCompanyInfoDataOperationCompleted = AddressOf Me.OnGetCompanyInfoDataOperationCompleted
            End If
            Me.InvokeAsync("GetCompanyInfoData", New Object() {LocationInfo, CompanyName}, Me.GetCompanyInfoDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for GetCompanyInfoData.
        ''' </summary>
        Private Sub OnGetCompanyInfoDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompanyInfoDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompanyInfoDataCompleted(Me, New GetCompanyInfoDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetInfoData takes Location first, then routing and account numbers as strings, and
        ''' returns sInfoData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/GetInfoData", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInfoData(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String) As sInfoData
            ' The two numbers are sent as text exactly as given. No formatting or validation
            ' happens on this side.
            Dim results() As Object = Me.Invoke("GetInfoData", New Object() {LocationInfo, RoutingNumber, AccountNumber})
            ' Cast to sInfoData, as in GetCompanyInfoData.
            Return CType(results(0),sInfoData)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetInfoDataAsync(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String)
            Me.GetInfoDataAsync(LocationInfo, RoutingNumber, AccountNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three values in the same order as the synchronous call.
        ''' </summary>
        Public Overloads Sub GetInfoDataAsync(ByVal LocationInfo As Location, ByVal RoutingNumber As String, ByVal AccountNumber As String, ByVal userState As Object)
            If (Me.GetInfoDataOperationCompleted Is Nothing) Then
                Me.GetInfoDataOperationCompleted = AddressOf Me.OnGetInfoDataOperationCompleted
            End If
            Me.InvokeAsync("GetInfoData", New Object() {LocationInfo, RoutingNumber, AccountNumber}, Me.GetInfoDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for GetInfoData.
        ''' </summary>
        Private Sub OnGetInfoDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInfoDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInfoDataCompleted(Me, New GetInfoDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckOFAC is the only one of the four CheckOFAC methods that also sends a BankName. It
        ''' returns one sOFACData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/CheckOFAC", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFAC(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location) As sOFACData
            ' The array order is first name, last name, bank name, Location.
            Dim results() As Object = Me.Invoke("CheckOFAC", New Object() {CustomerFirst, CustomerLast, BankName, LocationInfo})
            ' Element 0 is cast to a single sOFACData, in contrast with CheckOFACNew, which
            ' returns an array of them.
            Return CType(results(0),sOFACData)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckOFACAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location)
            Me.CheckOFACAsync(CustomerFirst, CustomerLast, BankName, LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy callback, then the four-value array.
        ''' </summary>
        Public Overloads Sub CheckOFACAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal BankName As String, ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.CheckOFACOperationCompleted Is Nothing) Then
                Me.CheckOFACOperationCompleted = AddressOf Me.OnCheckOFACOperationCompleted
            End If
            Me.InvokeAsync("CheckOFAC", New Object() {CustomerFirst, CustomerLast, BankName, LocationInfo}, Me.CheckOFACOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for CheckOFAC.
        ''' </summary>
        Private Sub OnCheckOFACOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOFACCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOFACCompleted(Me, New CheckOFACCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' CheckOFACQuick sends names and Location without a bank name and returns only a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/CheckOFACQuick", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACQuick(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location) As Boolean
            ' Three-element array: first name, last name, Location.
            Dim results() As Object = Me.Invoke("CheckOFACQuick", New Object() {CustomerFirst, CustomerLast, LocationInfo})
            ' As in IsFraud, a missing result reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckOFACQuickAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location)
            Me.CheckOFACQuickAsync(CustomerFirst, CustomerLast, LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Boolean result is read from CheckOFACQuickCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub CheckOFACQuickAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.CheckOFACQuickOperationCompleted Is Nothing) Then
                Me.CheckOFACQuickOperationCompleted = AddressOf Me.OnCheckOFACQuickOperationCompleted
            End If
            Me.InvokeAsync("CheckOFACQuick", New Object() {CustomerFirst, CustomerLast, LocationInfo}, Me.CheckOFACQuickOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for CheckOFACQuick.
        ''' </summary>
        Private Sub OnCheckOFACQuickOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOFACQuickCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOFACQuickCompleted(Me, New CheckOFACQuickCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlArrayItem with IsNullable False on the return value tells the serializer that the
        ''' items of the returned array are not nillable elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/CheckOFACNew", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACNew(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> sOFACData()
            ' Same three values as CheckOFACQuick. Only the declared return type differs, and the
            ' serializer uses it to read the response.
            Dim results() As Object = Me.Invoke("CheckOFACNew", New Object() {CustomerFirst, CustomerLast, LocationInfo})
            ' The whole array is element 0 of the response values. Its length is whatever the
            ' service returned.
            Return CType(results(0),sOFACData())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckOFACNewAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location)
            Me.CheckOFACNewAsync(CustomerFirst, CustomerLast, LocationInfo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array of results reaches CheckOFACNewCompleted handlers through the event args.
        ''' </summary>
        Public Overloads Sub CheckOFACNewAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal LocationInfo As Location, ByVal userState As Object)
            If (Me.CheckOFACNewOperationCompleted Is Nothing) Then
                Me.CheckOFACNewOperationCompleted = AddressOf Me.OnCheckOFACNewOperationCompleted
            End If
            Me.InvokeAsync("CheckOFACNew", New Object() {CustomerFirst, CustomerLast, LocationInfo}, Me.CheckOFACNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for CheckOFACNew.
        ''' </summary>
        Private Sub OnCheckOFACNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOFACNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOFACNewCompleted(Me, New CheckOFACNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other three CheckOFAC methods, CheckOFACSimple sends no Location, only the
        ''' two names, and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/CheckOFACSimple", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOFACSimple(ByVal CustomerFirst As String, ByVal CustomerLast As String) As String
            ' Two-element argument array.
            Dim results() As Object = Me.Invoke("CheckOFACSimple", New Object() {CustomerFirst, CustomerLast})
            ' A Nothing response stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckOFACSimpleAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String)
            Me.CheckOFACSimpleAsync(CustomerFirst, CustomerLast, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same two names as the synchronous call.
        ''' </summary>
        Public Overloads Sub CheckOFACSimpleAsync(ByVal CustomerFirst As String, ByVal CustomerLast As String, ByVal userState As Object)
            If (Me.CheckOFACSimpleOperationCompleted Is Nothing) Then
                Me.CheckOFACSimpleOperationCompleted = AddressOf Me.OnCheckOFACSimpleOperationCompleted
            End If
            Me.InvokeAsync("CheckOFACSimple", New Object() {CustomerFirst, CustomerLast}, Me.CheckOFACSimpleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for CheckOFACSimple.
        ''' </summary>
        Private Sub OnCheckOFACSimpleOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckOFACSimpleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckOFACSimpleCompleted(Me, New CheckOFACSimpleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AddCheck is declared as a Sub. The response carries no return value to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/AddCheck", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddCheck(ByVal oCheckRecord As CheckRecord)
            ' The operation returns nothing, so the Invoke result is discarded. Success shows only
            ' as the absence of an exception.
            Me.Invoke("AddCheck", New Object() {oCheckRecord})
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub AddCheckAsync(ByVal oCheckRecord As CheckRecord)
            Me.AddCheckAsync(oCheckRecord, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy callback, then a one-element array holding the record.
        ''' </summary>
        Public Overloads Sub AddCheckAsync(ByVal oCheckRecord As CheckRecord, ByVal userState As Object)
            If (Me.AddCheckOperationCompleted Is Nothing) Then
                Me.AddCheckOperationCompleted = AddressOf Me.OnAddCheckOperationCompleted
            End If
            ' The CheckRecord is serialized when the request is written. Changes made to it after
            ' that point are not sent.
            Me.InvokeAsync("AddCheck", New Object() {oCheckRecord}, Me.AddCheckOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for AddCheck. A handler learns of success only by finding Error empty and
        ''' Cancelled False.
        ''' </summary>
        Private Sub OnAddCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AddCheck has no result, so the plain AsyncCompletedEventArgs carries only the
                ' error, the cancellation flag and the user state.
                RaiseEvent AddCheckCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetSalesTaxInfoByZipCode takes only a ZIP code string and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://belmevik.com/CheckGuard/GetSalesTaxInfoByZipCode", RequestNamespace:="http://belmevik.com/CheckGuard", ResponseNamespace:="http://belmevik.com/CheckGuard", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSalesTaxInfoByZipCode(ByVal ZipCode As String) As System.Data.DataSet
            ' The ZIP code is sent as a string, so leading zeros the caller includes are kept.
            Dim results() As Object = Me.Invoke("GetSalesTaxInfoByZipCode", New Object() {ZipCode})
            ' The DataSet is rebuilt from the response, schema included. Table and column names
            ' are therefore set by the service at run time, not by this client.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSalesTaxInfoByZipCodeAsync(ByVal ZipCode As String)
            Me.GetSalesTaxInfoByZipCodeAsync(ZipCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazy callback, then the one-value array.
        ''' </summary>
        Public Overloads Sub GetSalesTaxInfoByZipCodeAsync(ByVal ZipCode As String, ByVal userState As Object)
            If (Me.GetSalesTaxInfoByZipCodeOperationCompleted Is Nothing) Then
                Me.GetSalesTaxInfoByZipCodeOperationCompleted = AddressOf Me.OnGetSalesTaxInfoByZipCodeOperationCompleted
            End If
            Me.InvokeAsync("GetSalesTaxInfoByZipCode", New Object() {ZipCode}, Me.GetSalesTaxInfoByZipCodeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion for GetSalesTaxInfoByZipCode. The DataSet is reached through its event args.
        ''' </summary>
        Private Sub OnGetSalesTaxInfoByZipCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSalesTaxInfoByZipCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSalesTaxInfoByZipCodeCompleted(Me, New GetSalesTaxInfoByZipCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels only the pending call that was started with this same userState object. Calls
        ''' started through the overloads without a userState pass Nothing as their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This method only forwards to the base class. Calling CancelAsync through a
            ' base-typed reference therefore has the same effect, even though this member is
            ' declared Shadows.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local development server. Both the constructor
        ''' and the Url setter use it. It returns True only for the host name localhost, compared
        ''' without regard to case, on a port of 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A Nothing address is treated as not local, so no credential change is triggered
                ' for it.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed address. A bad
            ' configured URL therefore makes the constructor fail here, and a bad value passed to
            ' Url fails here before anything is assigned.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions hold, so the address counts as a local development server.
                Return true
            End If
            ' Any other parsed address, remote host or low port, is treated as not local.
            Return false
        End Function
    End Class
    
End Namespace
