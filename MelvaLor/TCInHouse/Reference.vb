Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TCInHouse

    ''' <summary>
    ''' SOAP client for one service binding. Each operation has a blocking method, two Async
    ''' overloads, a private completion callback and a public Completed event. DebuggerStepThrough
    ''' makes the debugger step over these members rather than into them. DesignerCategory("code")
    ''' opens the file in the code editor rather than a designer. The binding name and namespace
    ''' must match what the server publishes, or the requests will not be recognised.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProcessSoap", [Namespace]:="http://inhouse.cyviniainc.com/")>  _
    Public Class Process
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' One callback field per operation. Each field stays Nothing until that operation is first
        ''' started asynchronously, and is then set once and reused.
        ''' </summary>
        Private ProcessPaymentOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Only the second PayFuseProcessCardAsync overload assigns this field, and it is the only
        ''' place that reads it. Each callback field in this list has one writer and one reader in
        ''' the same way. Renaming an operation therefore means renaming its field, its Async
        ''' overloads and its On...OperationCompleted method together, or completions will stop
        ''' reaching the matching event.
        ''' </summary>
        Private PayFuseProcessCardOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This field is kept apart from the card field above because the delegate stored here
        ''' decides which On method, and so which Completed event, receives the result of
        ''' InvokeAsync. If it held the card callback instead, check results would arrive through
        ''' PayFuseProcessCardCompleted.
        ''' </summary>
        Private PayFuseProcessCheckOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' A client that only calls the blocking RenewAnnualMaintenance never assigns this field,
        ''' so it stays Nothing for the life of the instance. No other member depends on it being
        ''' set.
        ''' </summary>
        Private RenewAnnualMaintenanceOperationCompleted As System.Threading.SendOrPostCallback

        Private RenewRentalOperationCompleted As System.Threading.SendOrPostCallback

        Private RenewLeaseOperationCompleted As System.Threading.SendOrPostCallback

        Private RenewCheckGuardOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This callback belongs to AddCheckGuardRetention, the only Boolean operation with two
        ''' arguments. The field carries no argument data itself, because the Async method builds a
        ''' new argument array on each call.
        ''' </summary>
        Private AddCheckGuardRetentionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorRentalPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorAVXLeasePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorAVXLeasePaymentOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorLITELeasePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorLITELeasePaymentOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorAVXPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorLITEPriceOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This callback belongs to GetNetworkModulePrice, one of four operations that take no
        ''' arguments. The others are GetCheckGuardDefaultRetention, GetAnnualMaintenancePrice and
        ''' getPaymentAddress. Their Async methods cache and reuse a delegate exactly as the
        ''' account-based operations do.
        ''' </summary>
        Private GetNetworkModulePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetVellerelDOXRentalPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetVellerelDOXLeasePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetVellerelDOXLeasePaymentOperationCompleted As System.Threading.SendOrPostCallback

        Private GetVellerelDOXPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCheckGuardServicePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCheckGuardDefaultRetentionOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOtherPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOtherDescriptionOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' This callback belongs to GetOtherCharges, the only operation whose result is an array.
        ''' The field and its On method handle that result like any other, as an untyped entry of
        ''' invokeArgs.Results.
        ''' </summary>
        Private GetOtherChargesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOtherChargePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private IsLeasePaidOffOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMelvaLorSerialNumberOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAnnualMaintenancePriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCheckGuardPaymentDueOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCheckGuardRetentionBalanceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCheckGuardExpirationDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetRentalPaymentDueOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMaintenanceExpirationDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetNextRentalPayDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetBalanceRemainingOperationCompleted As System.Threading.SendOrPostCallback

        Private GetRentalTypeOperationCompleted As System.Threading.SendOrPostCallback

        Private GetLeaseTypeOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The field keeps the lower-case g of the operation name, as do its event, its Async
        ''' overloads and OngetPaymentAddressOperationCompleted. The spelling of these member names
        ''' does not reach the server. Only the name strings passed to Invoke and InvokeAsync and
        ''' the SoapAction must match it.
        ''' </summary>
        Private getPaymentAddressOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Records whether UseDefaultCredentials reflects a caller's choice (True) or the automatic
        ''' choice made for a local address (False). The Url setter reads it to decide whether a
        ''' change of address may reset credentials. Only the constructor and the two shadowed
        ''' setters write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Step order in this constructor matters. Setting Me.UseDefaultCredentials goes through
        ''' the shadowed property, which sets useDefaultCredentialsSetExplicitly to True. The next
        ''' line must therefore run after it to put the flag back to False. If the two were swapped,
        ''' the constructor's own choice would count as the caller's, and a later move to a remote
        ''' Url would keep sending default credentials.
        ''' </summary>
        Public Sub New()
            ' VB requires the base constructor call to come first, so the base protocol object
            ' exists before the shadowed Url setter runs below. At that point
            ' useDefaultCredentialsSetExplicitly still holds its default False. The first Url
            ' assignment is therefore judged only on the old base address and the new one from the
            ' settings.
            MyBase.New
            ' The address comes from the application settings key MelvaLor_TCInHouse_Service. It
            ' is assigned through the shadowed Url property, so the credential rules below already
            ' apply to this first assignment. Changing the setting changes which server every call
            ' in this class reaches.
            Me.Url = Global.MelvaLor.My.MySettings.Default.MelvaLor_TCInHouse_Service
            ' The test reads the address back through Me.Url, as the base class now holds it. For
            ' example, a setting whose host is localhost on port 8080 takes this branch. The same
            ' host with no port given falls to the Else branch, because an http address then
            ' reports port 80. Any other host name also falls to the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' With True, requests carry the credentials of the Windows account the process
                ' runs under. That suits a local development server that expects Windows
                ' authentication. A remote Url set later may still switch this off, because the
                ' next statement marks this True as automatic.
                Me.UseDefaultCredentials = true
                ' False here means the True above was chosen automatically because the address is
                ' local. The Url setter may undo that automatic choice later. It never undoes a
                ' value the caller set through UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the flag is True from the start. Later Url changes
                ' therefore never touch UseDefaultCredentials, even if the client is later pointed
                ' at a local address. Whatever the caller sets is kept.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows replaces the inherited Url only when the member is reached through this class's
        ''' type. Code holding the client as a SoapHttpClientProtocol or WebClientProtocol reference
        ''' gets the base property. That skips the credential handling in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reading the address runs no credential logic, so code may read Url as often as
                ' it likes without changing UseDefaultCredentials. Only the setter below compares
                ' addresses.
                Return MyBase.Url
            End Get
            Set
                ' This test reads MyBase.Url before the assignment below replaces it, so it
                ' compares the old address with the new one in value. All three must hold to
                ' switch default credentials off: the old address is local, the caller never set
                ' credentials, and the new address is not local. Moving the assignment above this
                ' test would make the first check look at the new address instead.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is written directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the value as explicit, and the setter
                    ' would stop managing credentials on later address changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address takes effect for the next call. A call already in progress keeps
                ' the address it started with.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows, like Url: a write through a base-class reference skips the flag, so later Url
        ''' changes may still reset the value. Any write here, True or False, marks the value as the
        ''' caller's. From then on it survives every Url change.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Worked example: the constructor reads a localhost:8080 address, so this returns
                ' True and the flag is False. Setting Url to a remote host then meets all three
                ' tests in the Url setter, and this returns False. If the caller had first
                ' assigned True here, the flag would be True and this would still return True
                ' after the move.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Writing the value it already has still counts as the caller's choice. Setting
                ' True on a client built for a localhost:8080 address changes nothing visible now.
                ' It does stop a later remote Url from turning default credentials off.
                MyBase.UseDefaultCredentials = value
                ' Setting this also protects the value from the Url setter. The flag is never
                ' reset to False after this.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each Completed event is raised only for calls started through the matching Async method.
        ''' The blocking methods never raise it. Handlers attached to one instance see every
        ''' asynchronous call made on that instance, so use userState to tell concurrent calls
        ''' apart.
        ''' </summary>
        Public Event ProcessPaymentCompleted As ProcessPaymentCompletedEventHandler

        ''' <summary>
        ''' Only OnPayFuseProcessCardOperationCompleted raises this event. It passes Me as the
        ''' sender, so a handler shared by several client instances can use the sender to tell which
        ''' instance finished.
        ''' </summary>
        Public Event PayFuseProcessCardCompleted As PayFuseProcessCardCompletedEventHandler

        ''' <summary>
        ''' Attaching the same handler twice makes it run twice for each completion, because each
        ''' AddHandler adds another entry to the event's delegate list. Remove handlers with
        ''' RemoveHandler once they are no longer needed.
        ''' </summary>
        Public Event PayFuseProcessCheckCompleted As PayFuseProcessCheckCompletedEventHandler

        Public Event RenewAnnualMaintenanceCompleted As RenewAnnualMaintenanceCompletedEventHandler

        Public Event RenewRentalCompleted As RenewRentalCompletedEventHandler

        Public Event RenewLeaseCompleted As RenewLeaseCompletedEventHandler

        Public Event RenewCheckGuardCompleted As RenewCheckGuardCompletedEventHandler

        Public Event AddCheckGuardRetentionCompleted As AddCheckGuardRetentionCompletedEventHandler

        ''' <summary>
        ''' This event fires once for each GetMelvaLorRentalPriceAsync call that completes, fails or
        ''' is cancelled. The price travels only in the event arguments, because the Async methods
        ''' are Subs and return nothing.
        ''' </summary>
        Public Event GetMelvaLorRentalPriceCompleted As GetMelvaLorRentalPriceCompletedEventHandler

        Public Event GetMelvaLorAVXLeasePriceCompleted As GetMelvaLorAVXLeasePriceCompletedEventHandler

        Public Event GetMelvaLorAVXLeasePriceWithNetworkModuleCompleted As GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEventHandler

        Public Event GetMelvaLorAVXLeasePaymentCompleted As GetMelvaLorAVXLeasePaymentCompletedEventHandler

        Public Event GetMelvaLorLITELeasePriceCompleted As GetMelvaLorLITELeasePriceCompletedEventHandler

        Public Event GetMelvaLorLITELeasePriceWithNetworkModuleCompleted As GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEventHandler

        Public Event GetMelvaLorLITELeasePaymentCompleted As GetMelvaLorLITELeasePaymentCompletedEventHandler

        Public Event GetMelvaLorAVXPriceCompleted As GetMelvaLorAVXPriceCompletedEventHandler

        Public Event GetMelvaLorLITEPriceCompleted As GetMelvaLorLITEPriceCompletedEventHandler

        ''' <summary>
        ''' A GetNetworkModulePriceAsync call sends no arguments that could identify it. userState
        ''' is the only per-call value a handler gets back for this operation.
        ''' </summary>
        Public Event GetNetworkModulePriceCompleted As GetNetworkModulePriceCompletedEventHandler

        Public Event GetVellerelDOXRentalPriceCompleted As GetVellerelDOXRentalPriceCompletedEventHandler

        Public Event GetVellerelDOXLeasePriceCompleted As GetVellerelDOXLeasePriceCompletedEventHandler

        Public Event GetVellerelDOXLeasePaymentCompleted As GetVellerelDOXLeasePaymentCompletedEventHandler

        Public Event GetVellerelDOXPriceCompleted As GetVellerelDOXPriceCompletedEventHandler

        Public Event GetCheckGuardServicePriceCompleted As GetCheckGuardServicePriceCompletedEventHandler

        Public Event GetCheckGuardDefaultRetentionCompleted As GetCheckGuardDefaultRetentionCompletedEventHandler

        Public Event GetOtherPriceCompleted As GetOtherPriceCompletedEventHandler

        Public Event GetOtherDescriptionCompleted As GetOtherDescriptionCompletedEventHandler

        Public Event GetOtherChargesCompleted As GetOtherChargesCompletedEventHandler

        Public Event GetOtherChargePriceCompleted As GetOtherChargePriceCompletedEventHandler

        ''' <summary>
        ''' The callback raises this event for failures and cancellations as well as for successes.
        ''' A handler should look at Error and Cancelled before it reads any lease result.
        ''' </summary>
        Public Event IsLeasePaidOffCompleted As IsLeasePaidOffCompletedEventHandler

        Public Event GetMelvaLorSerialNumberCompleted As GetMelvaLorSerialNumberCompletedEventHandler

        Public Event GetAnnualMaintenancePriceCompleted As GetAnnualMaintenancePriceCompletedEventHandler

        Public Event GetCheckGuardPaymentDueCompleted As GetCheckGuardPaymentDueCompletedEventHandler

        Public Event GetCheckGuardRetentionBalanceCompleted As GetCheckGuardRetentionBalanceCompletedEventHandler

        Public Event GetCheckGuardExpirationDateCompleted As GetCheckGuardExpirationDateCompletedEventHandler

        Public Event GetRentalPaymentDueCompleted As GetRentalPaymentDueCompletedEventHandler

        Public Event GetMaintenanceExpirationDateCompleted As GetMaintenanceExpirationDateCompletedEventHandler

        Public Event GetNextRentalPayDateCompleted As GetNextRentalPayDateCompletedEventHandler

        Public Event GetBalanceRemainingCompleted As GetBalanceRemainingCompletedEventHandler

        Public Event GetRentalTypeCompleted As GetRentalTypeCompletedEventHandler

        Public Event GetLeaseTypeCompleted As GetLeaseTypeCompletedEventHandler

        ''' <summary>
        ''' Visual Basic identifiers ignore case, so code may refer to this event as
        ''' GetPaymentAddressCompleted and still compile. Only the strings sent to the server are
        ''' case-sensitive.
        ''' </summary>
        Public Event getPaymentAddressCompleted As getPaymentAddressCompletedEventHandler

        ''' <summary>
        ''' With Wrapped literal style, the request is one element named after the operation, in the
        ''' RequestNamespace. Each parameter becomes a child element named after the parameter.
        ''' Renaming a parameter here, such as PFCardData, changes the element name the server
        ''' receives. The SoapAction text must also stay equal to what the server expects for this
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/ProcessPayment", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessPayment(ByVal PaymentMethod As PaymentMethods, ByVal CustomerAccount As CustomerAccount, ByVal AccountInfo As AccountInfo, ByVal PFCardData As CardData, ByVal PFCheckData As CheckData, ByVal PaymentType As PaymentTypes, ByVal PaymentAmount As Double, ByVal PaymentIsFor As String, ByVal Description As String) As PF_Results
            ' Invoke finds the method description by the name in the string. The object array must
            ' list the arguments in the order of the parameters declared above: method, account,
            ' account info, card, check, payment type, amount, what the payment is for,
            ' description. Both payment objects are always sent, whichever PaymentMethod is
            ' chosen. This call blocks the calling thread until the server answers or the request
            ' fails.
            Dim results() As Object = Me.Invoke("ProcessPayment", New Object() {PaymentMethod, CustomerAccount, AccountInfo, PFCardData, PFCheckData, PaymentType, PaymentAmount, PaymentIsFor, Description})
            ' Results(0) holds the operation's return value; no operation in this class has ByRef
            ' parameters, so it is the only entry. A SOAP fault from the server is raised by
            ' Invoke as a SoapException, and a transport failure as a WebException. Neither
            ' reaches this line.
            Return CType(results(0),PF_Results)
        End Function

        ''' <summary>
        ''' PaymentMethod and PaymentType are enumerations, which the XML serializer writes as
        ''' member names rather than numbers. Renaming a member of either type therefore changes the
        ''' text the server receives on both the blocking and the async path.
        ''' </summary>
        Public Overloads Sub ProcessPaymentAsync(ByVal PaymentMethod As PaymentMethods, ByVal CustomerAccount As CustomerAccount, ByVal AccountInfo As AccountInfo, ByVal PFCardData As CardData, ByVal PFCheckData As CheckData, ByVal PaymentType As PaymentTypes, ByVal PaymentAmount As Double, ByVal PaymentIsFor As String, ByVal Description As String)
            ' The trailing Nothing fills userState. Every overload without userState in this class
            ' does the same, so calls started this way all report Nothing back and a Completed
            ' handler cannot tell them apart.
            Me.ProcessPaymentAsync(PaymentMethod, CustomerAccount, AccountInfo, PFCardData, PFCheckData, PaymentType, PaymentAmount, PaymentIsFor, Description, Nothing)
        End Sub

        ''' <summary>
        ''' The Async methods share the operation name with the blocking method above. InvokeAsync
        ''' uses that attributed method's SOAP description, so the blocking method, its attribute
        ''' and the name string must be kept together. Removing or renaming the blocking method
        ''' breaks this call too.
        ''' </summary>
        Public Overloads Sub ProcessPaymentAsync(ByVal PaymentMethod As PaymentMethods, ByVal CustomerAccount As CustomerAccount, ByVal AccountInfo As AccountInfo, ByVal PFCardData As CardData, ByVal PFCheckData As CheckData, ByVal PaymentType As PaymentTypes, ByVal PaymentAmount As Double, ByVal PaymentIsFor As String, ByVal Description As String, ByVal userState As Object)
            ' The delegate is created the first time this operation is started asynchronously and
            ' then reused for every later call. The field only ever holds
            ' OnProcessPaymentOperationCompleted.
            If (Me.ProcessPaymentOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance's method. Completions therefore raise
                ' events on the client that started the call, even when several clients exist.
                Me.ProcessPaymentOperationCompleted = AddressOf Me.OnProcessPaymentOperationCompleted
            End If
            ' Returns at once. The completion callback is posted to the SynchronizationContext
            ' that was current when this line ran. When the call starts on a Windows Forms UI
            ' thread, the ProcessPaymentCompleted handlers therefore run on that UI thread.
            ' userState is handed back in the event and is the key CancelAsync uses to cancel this
            ' call.
            Me.InvokeAsync("ProcessPayment", New Object() {PaymentMethod, CustomerAccount, AccountInfo, PFCardData, PFCheckData, PaymentType, PaymentAmount, PaymentIsFor, Description}, Me.ProcessPaymentOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an asynchronous ProcessPayment finishes, fails or is cancelled. A failure does
        ''' not throw here. It travels in invokeArgs.Error, and a cancellation is flagged in
        ''' invokeArgs.Cancelled.
        ''' </summary>
        Private Sub OnProcessPaymentOperationCompleted(ByVal arg As Object)
            ' ProcessPaymentCompletedEvent is the hidden field behind the ProcessPaymentCompleted
            ' event. When no handler is attached, the result, including any error, is discarded
            ' without notice. Attach the handler before calling ProcessPaymentAsync.
            If (Not (Me.ProcessPaymentCompletedEvent) Is Nothing) Then
                ' The argument is always the InvokeCompletedEventArgs built by InvokeAsync for
                ' this operation. The cast would fail only if this method were wired to another
                ' source.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Every
                ' other Completed event in this class follows the same pattern.
                RaiseEvent ProcessPaymentCompleted(Me, New ProcessPaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends only the card details, in an element named PFCardData. It returns the same
        ''' PF_Results type as ProcessPayment, and the same rules apply: faults are thrown from the
        ''' blocking call and delivered in Error on the async path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/PayFuseProcessCard", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PayFuseProcessCard(ByVal PFCardData As CardData) As PF_Results
            ' The array has one entry because PayFuseProcessCard declares one parameter. Invoke
            ' pairs array entries with the declared parameters by position, so a change to the
            ' signature must be matched here and in the InvokeAsync array below.
            Dim results() As Object = Me.Invoke("PayFuseProcessCard", New Object() {PFCardData})
            ' PF_Results is a class, so a reply with no result element gives Nothing here, not a
            ' default value as with the Double and Boolean operations. Callers should test for
            ' Nothing before they read any member.
            Return CType(results(0),PF_Results)
        End Function

        Public Overloads Sub PayFuseProcessCardAsync(ByVal PFCardData As CardData)
            ' This runs the same request as the overload below, with userState Nothing. Two card
            ' payments started this way report the same userState, so their Completed events
            ' cannot be matched to the calls.
            Me.PayFuseProcessCardAsync(PFCardData, Nothing)
        End Sub

        Public Overloads Sub PayFuseProcessCardAsync(ByVal PFCardData As CardData, ByVal userState As Object)
            ' On a new client this test is True the first time a card payment starts
            ' asynchronously. After that the stored delegate is reused, and the test is False.
            If (Me.PayFuseProcessCardOperationCompleted Is Nothing) Then
                Me.PayFuseProcessCardOperationCompleted = AddressOf Me.OnPayFuseProcessCardOperationCompleted
            End If
            ' The method returns before the server answers. A caller that needs the PF_Results
            ' must wait for PayFuseProcessCardCompleted and must not assume the payment has gone
            ' through when this line returns.
            Me.InvokeAsync("PayFuseProcessCard", New Object() {PFCardData}, Me.PayFuseProcessCardOperationCompleted, userState)
        End Sub

        Private Sub OnPayFuseProcessCardOperationCompleted(ByVal arg As Object)
            ' In Visual Basic, Is binds tighter than Not, so this reads Not ((event) Is Nothing).
            ' It is True when at least one handler is attached. The same expression opens every
            ' On...OperationCompleted method in this class.
            If (Not (Me.PayFuseProcessCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent does nothing when no handler is attached. The If above therefore
                ' serves to skip the cast and the event-arguments object, not to prevent a null
                ' call. Handlers run one after another in the order they were attached.
                RaiseEvent PayFuseProcessCardCompleted(Me, New PayFuseProcessCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Check counterpart of PayFuseProcessCard. The single argument goes out as the PFCheckData
        ''' element, so that parameter name must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/PayFuseProcessCheck", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PayFuseProcessCheck(ByVal PFCheckData As CheckData) As PF_Results
            ' The check details form the only child element. No card fields are sent with this
            ' operation, unlike ProcessPayment, which sends a card object and a check object
            ' together.
            Dim results() As Object = Me.Invoke("PayFuseProcessCheck", New Object() {PFCheckData})
            ' CType to a class type checks the type and returns the same reference. A Nothing
            ' result passes through unchanged, and a result of another type would throw
            ' InvalidCastException here.
            Return CType(results(0),PF_Results)
        End Function

        Public Overloads Sub PayFuseProcessCheckAsync(ByVal PFCheckData As CheckData)
            ' Use this overload only when the call never needs to be cancelled on its own or
            ' matched to its result. Otherwise pass a distinct userState object through the
            ' overload below.
            Me.PayFuseProcessCheckAsync(PFCheckData, Nothing)
        End Sub

        Public Overloads Sub PayFuseProcessCheckAsync(ByVal PFCheckData As CheckData, ByVal userState As Object)
            If (Me.PayFuseProcessCheckOperationCompleted Is Nothing) Then
                Me.PayFuseProcessCheckOperationCompleted = AddressOf Me.OnPayFuseProcessCheckOperationCompleted
            End If
            ' The check data is placed into a new array on each call. Two check payments started
            ' in a row go out as two independent requests, and nothing here checks whether one is
            ' already pending.
            Me.InvokeAsync("PayFuseProcessCheck", New Object() {PFCheckData}, Me.PayFuseProcessCheckOperationCompleted, userState)
        End Sub

        Private Sub OnPayFuseProcessCheckOperationCompleted(ByVal arg As Object)
            ' The test runs when the reply arrives, not when the call starts. A handler attached
            ' after PayFuseProcessCheckAsync has returned, but before the reply comes, still
            ' receives the result.
            If (Not (Me.PayFuseProcessCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If a handler throws, the handlers after it in the list are not called. The
                ' exception leaves this method on the thread the completion was posted to.
                RaiseEvent PayFuseProcessCheckCompleted(Me, New PayFuseProcessCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the Boolean the server sends. A missing value converts to False through CType,
        ''' so False cannot be told apart from an absent answer. The same holds for RenewRental,
        ''' RenewLease, RenewCheckGuard, AddCheckGuardRetention and IsLeasePaidOff.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/RenewAnnualMaintenance", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewAnnualMaintenance(ByVal AccountInfo As AccountInfo) As Boolean
            ' The blocking call waits at most the inherited Timeout, 100,000 milliseconds unless
            ' changed, and then throws a WebException. Raise Timeout on this instance before the
            ' call if a renewal can take longer.
            Dim results() As Object = Me.Invoke("RenewAnnualMaintenance", New Object() {AccountInfo})
            ' results(0) is typed Object, so CType here uses Visual Basic's run-time conversion
            ' rather than a plain unbox.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RenewAnnualMaintenanceAsync(ByVal AccountInfo As AccountInfo)
            ' This starts a renewal with no userState. If the renewal must be cancellable by
            ' itself, call the overload below with a new object instead.
            Me.RenewAnnualMaintenanceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub RenewAnnualMaintenanceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.RenewAnnualMaintenanceOperationCompleted Is Nothing) Then
                Me.RenewAnnualMaintenanceOperationCompleted = AddressOf Me.OnRenewAnnualMaintenanceOperationCompleted
            End If
            ' InvokeAsync returns at once, so calling RenewAnnualMaintenanceAsync twice in a row
            ' sends two renewal requests. This method does not check for a renewal already in
            ' progress.
            Me.InvokeAsync("RenewAnnualMaintenance", New Object() {AccountInfo}, Me.RenewAnnualMaintenanceOperationCompleted, userState)
        End Sub

        Private Sub OnRenewAnnualMaintenanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewAnnualMaintenanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome reaches handlers only through the event arguments. Nothing
                ' on the client records whether a renewal succeeded.
                RaiseEvent RenewAnnualMaintenanceCompleted(Me, New RenewAnnualMaintenanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The first argument is the SoapAction, sent in the SOAPAction HTTP header. Literal use
        ''' means the body follows the schema, with no SOAP encoding type attributes. Every
        ''' operation attribute in this class uses the same request and response namespace, so a
        ''' namespace change must be made in all of them and in the class's binding attribute
        ''' together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/RenewRental", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewRental(ByVal AccountInfo As AccountInfo) As Boolean
            ' AccountInfo is serialised by the XML serializer, which writes its public fields and
            ' read-write properties as child elements of the request's AccountInfo element.
            Dim results() As Object = Me.Invoke("RenewRental", New Object() {AccountInfo})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RenewRentalAsync(ByVal AccountInfo As AccountInfo)
            Me.RenewRentalAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub RenewRentalAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.RenewRentalOperationCompleted Is Nothing) Then
                Me.RenewRentalOperationCompleted = AddressOf Me.OnRenewRentalOperationCompleted
            End If
            ' The argument array is built on each call, so the AccountInfo reference in use at
            ' this moment is the one queued for sending.
            Me.InvokeAsync("RenewRental", New Object() {AccountInfo}, Me.RenewRentalOperationCompleted, userState)
        End Sub

        Private Sub OnRenewRentalOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewRentalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive Me as the sender. A handler may start another call on the same
                ' client, including another RenewRentalAsync, because the cached delegate can be
                ' reused while a call is pending.
                RaiseEvent RenewRentalCompleted(Me, New RenewRentalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SoapAction ends with the operation name, and the name strings in Invoke and
        ''' InvokeAsync below use the same name. If the server's operation is renamed, the
        ''' attribute, both strings and the method name must change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/RenewLease", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewLease(ByVal AccountInfo As AccountInfo) As Boolean
            ' A blocking lease renewal ties up the calling thread until the reply arrives. On a
            ' user-interface thread, prefer RenewLeaseAsync so the window keeps responding.
            Dim results() As Object = Me.Invoke("RenewLease", New Object() {AccountInfo})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RenewLeaseAsync(ByVal AccountInfo As AccountInfo)
            Me.RenewLeaseAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub RenewLeaseAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.RenewLeaseOperationCompleted Is Nothing) Then
                Me.RenewLeaseOperationCompleted = AddressOf Me.OnRenewLeaseOperationCompleted
            End If
            ' The completion is posted back to the context that was current here. Starting the
            ' call from a worker thread that has no SynchronizationContext means handlers run on a
            ' thread-pool thread instead.
            Me.InvokeAsync("RenewLease", New Object() {AccountInfo}, Me.RenewLeaseOperationCompleted, userState)
        End Sub

        Private Sub OnRenewLeaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewLeaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are passed through exactly as InvokeAsync reported them.
                ' This method adds no result checking of its own.
                RaiseEvent RenewLeaseCompleted(Me, New RenewLeaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/RenewCheckGuard", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RenewCheckGuard(ByVal AccountInfo As AccountInfo) As Boolean
            ' The request sends the account only. The renewal period or amount is whatever the
            ' server decides; none is passed from here.
            Dim results() As Object = Me.Invoke("RenewCheckGuard", New Object() {AccountInfo})
            ' A True result tells the caller that the server reported success. The client keeps no
            ' state about the renewal afterwards, so a later status check needs another call, such
            ' as GetCheckGuardExpirationDate.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub RenewCheckGuardAsync(ByVal AccountInfo As AccountInfo)
            Me.RenewCheckGuardAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub RenewCheckGuardAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.RenewCheckGuardOperationCompleted Is Nothing) Then
                Me.RenewCheckGuardOperationCompleted = AddressOf Me.OnRenewCheckGuardOperationCompleted
            End If
            ' As with the other renewals, two quick calls send two requests. Callers that must
            ' renew once should disable the trigger until RenewCheckGuardCompleted fires.
            Me.InvokeAsync("RenewCheckGuard", New Object() {AccountInfo}, Me.RenewCheckGuardOperationCompleted, userState)
        End Sub

        Private Sub OnRenewCheckGuardOperationCompleted(ByVal arg As Object)
            If (Not (Me.RenewCheckGuardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenewCheckGuardCompleted(Me, New RenewCheckGuardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The arguments must stay in the order AccountInfo, AmountToAdd, matching the parameter
        ''' order, because Invoke pairs array entries with declared parameters by position.
        ''' AmountToAdd goes out as an xsd:double element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/AddCheckGuardRetention", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddCheckGuardRetention(ByVal AccountInfo As AccountInfo, ByVal AmountToAdd As Double) As Boolean
            ' AmountToAdd is written as an xsd:double using the invariant culture. 25.5 therefore
            ' goes out as 25.5 with a period, whatever the machine's regional settings. A zero or
            ' negative amount is sent as given, because nothing here checks its value.
            Dim results() As Object = Me.Invoke("AddCheckGuardRetention", New Object() {AccountInfo, AmountToAdd})
            ' The Boolean reports only what the server answered. No amount or new balance comes
            ' back, so GetCheckGuardRetentionBalance must be called to see the result.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub AddCheckGuardRetentionAsync(ByVal AccountInfo As AccountInfo, ByVal AmountToAdd As Double)
            ' AmountToAdd passes through unchanged to the userState overload, which builds the
            ' same two-entry array as the blocking method.
            Me.AddCheckGuardRetentionAsync(AccountInfo, AmountToAdd, Nothing)
        End Sub

        Public Overloads Sub AddCheckGuardRetentionAsync(ByVal AccountInfo As AccountInfo, ByVal AmountToAdd As Double, ByVal userState As Object)
            If (Me.AddCheckGuardRetentionOperationCompleted Is Nothing) Then
                Me.AddCheckGuardRetentionOperationCompleted = AddressOf Me.OnAddCheckGuardRetentionOperationCompleted
            End If
            ' The Double is boxed when this array is built. Changing the caller's variable after
            ' this line does not alter the amount sent.
            Me.InvokeAsync("AddCheckGuardRetention", New Object() {AccountInfo, AmountToAdd}, Me.AddCheckGuardRetentionOperationCompleted, userState)
        End Sub

        Private Sub OnAddCheckGuardRetentionOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddCheckGuardRetentionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddCheckGuardRetentionCompleted(Me, New AddCheckGuardRetentionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Price lookups return Double. CType turns an absent value into 0, so a price of 0 and a
        ''' missing price read the same. This applies to every Double-returning operation below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorRentalPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorRentalPrice(ByVal AccountInfo As AccountInfo) As Double
            ' Each call sends a new request. This class caches no results, so two calls for the
            ' same account can return different prices if the server's answer changes.
            Dim results() As Object = Me.Invoke("GetMelvaLorRentalPrice", New Object() {AccountInfo})
            ' The result keeps full binary precision. A price such as 19.99 arrives as the nearest
            ' Double, so round it before comparing it or showing it as money.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorRentalPriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorRentalPriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorRentalPriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorRentalPriceOperationCompleted Is Nothing) Then
                Me.GetMelvaLorRentalPriceOperationCompleted = AddressOf Me.OnGetMelvaLorRentalPriceOperationCompleted
            End If
            ' The price is not available when this method returns. It arrives later in
            ' GetMelvaLorRentalPriceCompleted, matched by userState if several lookups are
            ' pending.
            Me.InvokeAsync("GetMelvaLorRentalPrice", New Object() {AccountInfo}, Me.GetMelvaLorRentalPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorRentalPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorRentalPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each completed lookup builds a new event-arguments object. Handlers may keep it
                ' after they return, because later calls do not reuse it.
                RaiseEvent GetMelvaLorRentalPriceCompleted(Me, New GetMelvaLorRentalPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorAVXLeasePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorAVXLeasePrice(ByVal AccountInfo As AccountInfo) As Double
            ' This request has the same shape as the rental price lookup, with only the
            ' AccountInfo argument. Only the operation name and SoapAction differ.
            Dim results() As Object = Me.Invoke("GetMelvaLorAVXLeasePrice", New Object() {AccountInfo})
            ' A lease price of 0 could be a real zero or a missing value. Callers that must tell
            ' the two apart need another source, as the Double carries no flag.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorAVXLeasePriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorAVXLeasePriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorAVXLeasePriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorAVXLeasePriceOperationCompleted Is Nothing) Then
                Me.GetMelvaLorAVXLeasePriceOperationCompleted = AddressOf Me.OnGetMelvaLorAVXLeasePriceOperationCompleted
            End If
            ' Several AVX lease lookups for different accounts can be pending at once. Pass each
            ' account's object, or its key, as userState to route each result back to its account.
            Me.InvokeAsync("GetMelvaLorAVXLeasePrice", New Object() {AccountInfo}, Me.GetMelvaLorAVXLeasePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorAVXLeasePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorAVXLeasePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorAVXLeasePriceCompleted(Me, New GetMelvaLorAVXLeasePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorAVXLeasePriceWithNetworkModule", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorAVXLeasePriceWithNetworkModule(ByVal AccountInfo As AccountInfo) As Double
            ' This is a separate server operation from GetMelvaLorAVXLeasePrice, though it takes
            ' the same argument. The client does not derive one price from the other.
            Dim results() As Object = Me.Invoke("GetMelvaLorAVXLeasePriceWithNetworkModule", New Object() {AccountInfo})
            ' Any difference between this price and the one without the network module is left to
            ' the caller to compute. No method in this class combines prices.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorAVXLeasePriceWithNetworkModuleAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorAVXLeasePriceWithNetworkModuleAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorAVXLeasePriceWithNetworkModuleAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted Is Nothing) Then
                Me.GetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted = AddressOf Me.OnGetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorAVXLeasePriceWithNetworkModule", New Object() {AccountInfo}, Me.GetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorAVXLeasePriceWithNetworkModuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorAVXLeasePriceWithNetworkModuleCompleted(Me, New GetMelvaLorAVXLeasePriceWithNetworkModuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorAVXLeasePayment", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorAVXLeasePayment(ByVal AccountInfo As AccountInfo) As Double
            ' This returns a payment amount, not the lease price. Both are Doubles from separate
            ' operations, and nothing in the client relates one to the other.
            Dim results() As Object = Me.Invoke("GetMelvaLorAVXLeasePayment", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorAVXLeasePaymentAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorAVXLeasePaymentAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorAVXLeasePaymentAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorAVXLeasePaymentOperationCompleted Is Nothing) Then
                Me.GetMelvaLorAVXLeasePaymentOperationCompleted = AddressOf Me.OnGetMelvaLorAVXLeasePaymentOperationCompleted
            End If
            ' The name string must match the attributed method above, including its case. A
            ' misspelled name here makes the async call fail, although the blocking method still
            ' works.
            Me.InvokeAsync("GetMelvaLorAVXLeasePayment", New Object() {AccountInfo}, Me.GetMelvaLorAVXLeasePaymentOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorAVXLeasePaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorAVXLeasePaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorAVXLeasePaymentCompleted(Me, New GetMelvaLorAVXLeasePaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorLITELeasePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorLITELeasePrice(ByVal AccountInfo As AccountInfo) As Double
            ' This is the LITE counterpart of GetMelvaLorAVXLeasePrice, with the same single
            ' AccountInfo argument and the same Double result handling.
            Dim results() As Object = Me.Invoke("GetMelvaLorLITELeasePrice", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorLITELeasePriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorLITELeasePriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorLITELeasePriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorLITELeasePriceOperationCompleted Is Nothing) Then
                Me.GetMelvaLorLITELeasePriceOperationCompleted = AddressOf Me.OnGetMelvaLorLITELeasePriceOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorLITELeasePrice", New Object() {AccountInfo}, Me.GetMelvaLorLITELeasePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorLITELeasePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorLITELeasePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorLITELeasePriceCompleted(Me, New GetMelvaLorLITELeasePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorLITELeasePriceWithNetworkModule", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorLITELeasePriceWithNetworkModule(ByVal AccountInfo As AccountInfo) As Double
            ' This sends the same AccountInfo as GetMelvaLorLITELeasePrice to a separate
            ' operation, so two requests are needed to get both prices.
            Dim results() As Object = Me.Invoke("GetMelvaLorLITELeasePriceWithNetworkModule", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorLITELeasePriceWithNetworkModuleAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorLITELeasePriceWithNetworkModuleAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorLITELeasePriceWithNetworkModuleAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted Is Nothing) Then
                Me.GetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted = AddressOf Me.OnGetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorLITELeasePriceWithNetworkModule", New Object() {AccountInfo}, Me.GetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorLITELeasePriceWithNetworkModuleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorLITELeasePriceWithNetworkModuleCompleted(Me, New GetMelvaLorLITELeasePriceWithNetworkModuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorLITELeasePayment", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorLITELeasePayment(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetMelvaLorLITELeasePayment", New Object() {AccountInfo})
            ' The payment is returned as received, with no rounding applied. For display, format
            ' it with two decimals or round it first.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorLITELeasePaymentAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorLITELeasePaymentAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorLITELeasePaymentAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorLITELeasePaymentOperationCompleted Is Nothing) Then
                Me.GetMelvaLorLITELeasePaymentOperationCompleted = AddressOf Me.OnGetMelvaLorLITELeasePaymentOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorLITELeasePayment", New Object() {AccountInfo}, Me.GetMelvaLorLITELeasePaymentOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorLITELeasePaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorLITELeasePaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorLITELeasePaymentCompleted(Me, New GetMelvaLorLITELeasePaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorAVXPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorAVXPrice(ByVal AccountInfo As AccountInfo) As Double
            ' This is one of the product price lookups that still send AccountInfo, unlike
            ' GetNetworkModulePrice, so the price may depend on the account.
            Dim results() As Object = Me.Invoke("GetMelvaLorAVXPrice", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorAVXPriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorAVXPriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorAVXPriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorAVXPriceOperationCompleted Is Nothing) Then
                Me.GetMelvaLorAVXPriceOperationCompleted = AddressOf Me.OnGetMelvaLorAVXPriceOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorAVXPrice", New Object() {AccountInfo}, Me.GetMelvaLorAVXPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorAVXPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorAVXPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorAVXPriceCompleted(Me, New GetMelvaLorAVXPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorLITEPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorLITEPrice(ByVal AccountInfo As AccountInfo) As Double
            ' Same shape as GetMelvaLorAVXPrice, with only the operation name changed. Keep the
            ' two strings in step with their SoapAction values when editing.
            Dim results() As Object = Me.Invoke("GetMelvaLorLITEPrice", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetMelvaLorLITEPriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorLITEPriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorLITEPriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorLITEPriceOperationCompleted Is Nothing) Then
                Me.GetMelvaLorLITEPriceOperationCompleted = AddressOf Me.OnGetMelvaLorLITEPriceOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorLITEPrice", New Object() {AccountInfo}, Me.GetMelvaLorLITEPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorLITEPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorLITEPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorLITEPriceCompleted(Me, New GetMelvaLorLITEPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no arguments. The request wrapper element is still sent, just with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetNetworkModulePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNetworkModulePrice() As Double
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives zero elements.
            ' Invoke needs an array even when there are no parameters, and Nothing is not accepted
            ' in its place.
            Dim results() As Object = Me.Invoke("GetNetworkModulePrice", New Object(-1) {})
            ' No argument goes with the request, so every call sends the same message body. CType
            ' turns a missing value into 0, as for the other Doubles.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetNetworkModulePriceAsync()
            Me.GetNetworkModulePriceAsync(Nothing)
        End Sub

        Public Overloads Sub GetNetworkModulePriceAsync(ByVal userState As Object)
            If (Me.GetNetworkModulePriceOperationCompleted Is Nothing) Then
                Me.GetNetworkModulePriceOperationCompleted = AddressOf Me.OnGetNetworkModulePriceOperationCompleted
            End If
            ' The async path uses the same empty-array form as the blocking call, for the same
            ' reason: InvokeAsync expects an array, not Nothing.
            Me.InvokeAsync("GetNetworkModulePrice", New Object(-1) {}, Me.GetNetworkModulePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetNetworkModulePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNetworkModulePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets no argument to say what was priced, so a caller running several
                ' price lookups at once should pass a userState that identifies this one.
                RaiseEvent GetNetworkModulePriceCompleted(Me, New GetNetworkModulePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetVellerelDOXRentalPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVellerelDOXRentalPrice(ByVal AccountInfo As AccountInfo) As Double
            ' This takes AccountInfo, whereas GetVellerelDOXPrice further down takes only a ZIP
            ' code. The two prices come from different operations and are not interchangeable.
            Dim results() As Object = Me.Invoke("GetVellerelDOXRentalPrice", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetVellerelDOXRentalPriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetVellerelDOXRentalPriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetVellerelDOXRentalPriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetVellerelDOXRentalPriceOperationCompleted Is Nothing) Then
                Me.GetVellerelDOXRentalPriceOperationCompleted = AddressOf Me.OnGetVellerelDOXRentalPriceOperationCompleted
            End If
            Me.InvokeAsync("GetVellerelDOXRentalPrice", New Object() {AccountInfo}, Me.GetVellerelDOXRentalPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetVellerelDOXRentalPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVellerelDOXRentalPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVellerelDOXRentalPriceCompleted(Me, New GetVellerelDOXRentalPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetVellerelDOXLeasePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVellerelDOXLeasePrice(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetVellerelDOXLeasePrice", New Object() {AccountInfo})
            ' A lease price that comes back as 0 cannot be told apart from a missing one. See
            ' GetVellerelDOXLeasePayment for the payment amount, which is a separate request.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetVellerelDOXLeasePriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetVellerelDOXLeasePriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetVellerelDOXLeasePriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetVellerelDOXLeasePriceOperationCompleted Is Nothing) Then
                Me.GetVellerelDOXLeasePriceOperationCompleted = AddressOf Me.OnGetVellerelDOXLeasePriceOperationCompleted
            End If
            Me.InvokeAsync("GetVellerelDOXLeasePrice", New Object() {AccountInfo}, Me.GetVellerelDOXLeasePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetVellerelDOXLeasePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVellerelDOXLeasePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVellerelDOXLeasePriceCompleted(Me, New GetVellerelDOXLeasePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetVellerelDOXLeasePayment", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVellerelDOXLeasePayment(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetVellerelDOXLeasePayment", New Object() {AccountInfo})
            ' This payment amount comes from its own server operation. It is not computed here
            ' from the lease price returned by GetVellerelDOXLeasePrice.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetVellerelDOXLeasePaymentAsync(ByVal AccountInfo As AccountInfo)
            Me.GetVellerelDOXLeasePaymentAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetVellerelDOXLeasePaymentAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetVellerelDOXLeasePaymentOperationCompleted Is Nothing) Then
                Me.GetVellerelDOXLeasePaymentOperationCompleted = AddressOf Me.OnGetVellerelDOXLeasePaymentOperationCompleted
            End If
            Me.InvokeAsync("GetVellerelDOXLeasePayment", New Object() {AccountInfo}, Me.GetVellerelDOXLeasePaymentOperationCompleted, userState)
        End Sub

        Private Sub OnGetVellerelDOXLeasePaymentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVellerelDOXLeasePaymentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVellerelDOXLeasePaymentCompleted(Me, New GetVellerelDOXLeasePaymentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' ZipCode is an Integer, so leading zeros do not survive the call. For example, a ZIP code
        ''' written 02134 goes out as 2134. Unlike most lookups here, this one takes no AccountInfo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetVellerelDOXPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVellerelDOXPrice(ByVal ZipCode As Integer) As Double
            ' ZipCode is written as xsd:int. Five-digit codes fit easily, but text with a hyphen,
            ' such as a ZIP+4 code, cannot be passed. A negative number is sent as given, because
            ' nothing checks the range.
            Dim results() As Object = Me.Invoke("GetVellerelDOXPrice", New Object() {ZipCode})
            ' The price depends only on the ZIP code sent. Calls with the same code send identical
            ' requests.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetVellerelDOXPriceAsync(ByVal ZipCode As Integer)
            Me.GetVellerelDOXPriceAsync(ZipCode, Nothing)
        End Sub

        Public Overloads Sub GetVellerelDOXPriceAsync(ByVal ZipCode As Integer, ByVal userState As Object)
            If (Me.GetVellerelDOXPriceOperationCompleted Is Nothing) Then
                Me.GetVellerelDOXPriceOperationCompleted = AddressOf Me.OnGetVellerelDOXPriceOperationCompleted
            End If
            ' The ZipCode Integer is boxed into the array here. The value sent is the one the
            ' caller passed at this moment.
            Me.InvokeAsync("GetVellerelDOXPrice", New Object() {ZipCode}, Me.GetVellerelDOXPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetVellerelDOXPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVellerelDOXPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVellerelDOXPriceCompleted(Me, New GetVellerelDOXPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetCheckGuardServicePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckGuardServicePrice(ByVal AccountInfo As AccountInfo) As Double
            ' This sends AccountInfo, unlike GetCheckGuardDefaultRetention, which sends nothing.
            ' Both results go through the same Double conversion.
            Dim results() As Object = Me.Invoke("GetCheckGuardServicePrice", New Object() {AccountInfo})
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetCheckGuardServicePriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetCheckGuardServicePriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetCheckGuardServicePriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetCheckGuardServicePriceOperationCompleted Is Nothing) Then
                Me.GetCheckGuardServicePriceOperationCompleted = AddressOf Me.OnGetCheckGuardServicePriceOperationCompleted
            End If
            Me.InvokeAsync("GetCheckGuardServicePrice", New Object() {AccountInfo}, Me.GetCheckGuardServicePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetCheckGuardServicePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckGuardServicePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckGuardServicePriceCompleted(Me, New GetCheckGuardServicePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no account, so it returns the same value for every caller. It goes out with an
        ''' empty argument array, as GetNetworkModulePrice does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetCheckGuardDefaultRetention", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckGuardDefaultRetention() As Double
            Dim results() As Object = Me.Invoke("GetCheckGuardDefaultRetention", New Object(-1) {})
            ' Because no account is sent, a caller may read this value once and reuse it. This
            ' class does no such caching itself.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetCheckGuardDefaultRetentionAsync()
            Me.GetCheckGuardDefaultRetentionAsync(Nothing)
        End Sub

        Public Overloads Sub GetCheckGuardDefaultRetentionAsync(ByVal userState As Object)
            If (Me.GetCheckGuardDefaultRetentionOperationCompleted Is Nothing) Then
                Me.GetCheckGuardDefaultRetentionOperationCompleted = AddressOf Me.OnGetCheckGuardDefaultRetentionOperationCompleted
            End If
            ' The empty array is created on each call. It carries no state between calls.
            Me.InvokeAsync("GetCheckGuardDefaultRetention", New Object(-1) {}, Me.GetCheckGuardDefaultRetentionOperationCompleted, userState)
        End Sub

        Private Sub OnGetCheckGuardDefaultRetentionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckGuardDefaultRetentionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckGuardDefaultRetentionCompleted(Me, New GetCheckGuardDefaultRetentionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetOtherPrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherPrice(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetOtherPrice", New Object() {AccountInfo})
            ' The price returned here is for the account's other items as a whole. Per-charge
            ' prices come from GetOtherChargePrice with a charge name.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetOtherPriceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetOtherPriceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetOtherPriceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetOtherPriceOperationCompleted Is Nothing) Then
                Me.GetOtherPriceOperationCompleted = AddressOf Me.OnGetOtherPriceOperationCompleted
            End If
            Me.InvokeAsync("GetOtherPrice", New Object() {AccountInfo}, Me.GetOtherPriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherPriceCompleted(Me, New GetOtherPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The arguments must stay in the order AccountInfo, OtherCharge. The returned String
        ''' passes through CType unchanged, so a missing value arrives as Nothing rather than an
        ''' empty string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetOtherDescription", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherDescription(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String) As String
            Dim results() As Object = Me.Invoke("GetOtherDescription", New Object() {AccountInfo, OtherCharge})
            ' CType on a String result returns the same text without trimming or other change.
            ' Compare or display it exactly as received.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetOtherDescriptionAsync(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String)
            Me.GetOtherDescriptionAsync(AccountInfo, OtherCharge, Nothing)
        End Sub

        Public Overloads Sub GetOtherDescriptionAsync(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String, ByVal userState As Object)
            If (Me.GetOtherDescriptionOperationCompleted Is Nothing) Then
                Me.GetOtherDescriptionOperationCompleted = AddressOf Me.OnGetOtherDescriptionOperationCompleted
            End If
            Me.InvokeAsync("GetOtherDescription", New Object() {AccountInfo, OtherCharge}, Me.GetOtherDescriptionOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherDescriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherDescriptionCompleted(Me, New GetOtherDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns the server's string array as it was deserialised. The result can be Nothing, so
        ''' check it before taking Length or looping over it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetOtherCharges", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherCharges(ByVal AccountInfo As AccountInfo) As String()
            Dim results() As Object = Me.Invoke("GetOtherCharges", New Object() {AccountInfo})
            ' CType to String() is a reference conversion that returns the deserialised array
            ' itself. An empty array and Nothing are different results, and callers must handle
            ' both.
            Return CType(results(0),String())
        End Function

        Public Overloads Sub GetOtherChargesAsync(ByVal AccountInfo As AccountInfo)
            Me.GetOtherChargesAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetOtherChargesAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetOtherChargesOperationCompleted Is Nothing) Then
                Me.GetOtherChargesOperationCompleted = AddressOf Me.OnGetOtherChargesOperationCompleted
            End If
            ' The async path delivers the array in the event arguments, with the same possibility
            ' of Nothing as the blocking call.
            Me.InvokeAsync("GetOtherCharges", New Object() {AccountInfo}, Me.GetOtherChargesOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherChargesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherChargesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherChargesCompleted(Me, New GetOtherChargesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The OtherCharge text is sent exactly as given. Pass the same values GetOtherCharges
        ''' returned so the lookup refers to the same charge.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetOtherChargePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherChargePrice(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String) As Double
            Dim results() As Object = Me.Invoke("GetOtherChargePrice", New Object() {AccountInfo, OtherCharge})
            ' The price is a Double. A 0 here may mean that the server does not recognise the
            ' OtherCharge text as sent, or that the charge costs nothing.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetOtherChargePriceAsync(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String)
            Me.GetOtherChargePriceAsync(AccountInfo, OtherCharge, Nothing)
        End Sub

        Public Overloads Sub GetOtherChargePriceAsync(ByVal AccountInfo As AccountInfo, ByVal OtherCharge As String, ByVal userState As Object)
            If (Me.GetOtherChargePriceOperationCompleted Is Nothing) Then
                Me.GetOtherChargePriceOperationCompleted = AddressOf Me.OnGetOtherChargePriceOperationCompleted
            End If
            ' The charge name is placed second in the array, after AccountInfo, in the same order
            ' as the blocking call above.
            Me.InvokeAsync("GetOtherChargePrice", New Object() {AccountInfo, OtherCharge}, Me.GetOtherChargePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherChargePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOtherChargePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherChargePriceCompleted(Me, New GetOtherChargePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Boolean result. As with the Renew operations, an absent value converts to False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/IsLeasePaidOff", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLeasePaidOff(ByVal AccountInfo As AccountInfo) As Boolean
            Dim results() As Object = Me.Invoke("IsLeasePaidOff", New Object() {AccountInfo})
            ' An absent value reads as False, meaning not paid off. A caller that offers a payoff
            ' when this is False would also do so when no value came back.
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub IsLeasePaidOffAsync(ByVal AccountInfo As AccountInfo)
            Me.IsLeasePaidOffAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub IsLeasePaidOffAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.IsLeasePaidOffOperationCompleted Is Nothing) Then
                Me.IsLeasePaidOffOperationCompleted = AddressOf Me.OnIsLeasePaidOffOperationCompleted
            End If
            Me.InvokeAsync("IsLeasePaidOff", New Object() {AccountInfo}, Me.IsLeasePaidOffOperationCompleted, userState)
        End Sub

        Private Sub OnIsLeasePaidOffOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsLeasePaidOffCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsLeasePaidOffCompleted(Me, New IsLeasePaidOffCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' String result, passed through CType unchanged. A missing value reaches the caller as
        ''' Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMelvaLorSerialNumber", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMelvaLorSerialNumber(ByVal AccountInfo As AccountInfo) As String
            Dim results() As Object = Me.Invoke("GetMelvaLorSerialNumber", New Object() {AccountInfo})
            ' A serial number that is Nothing makes string members such as Trim or Length throw
            ' NullReferenceException, so test for Nothing before using it.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetMelvaLorSerialNumberAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMelvaLorSerialNumberAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMelvaLorSerialNumberAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMelvaLorSerialNumberOperationCompleted Is Nothing) Then
                Me.GetMelvaLorSerialNumberOperationCompleted = AddressOf Me.OnGetMelvaLorSerialNumberOperationCompleted
            End If
            Me.InvokeAsync("GetMelvaLorSerialNumber", New Object() {AccountInfo}, Me.GetMelvaLorSerialNumberOperationCompleted, userState)
        End Sub

        Private Sub OnGetMelvaLorSerialNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMelvaLorSerialNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMelvaLorSerialNumberCompleted(Me, New GetMelvaLorSerialNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes no account. It goes out with an empty argument array, like the other parameterless
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetAnnualMaintenancePrice", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAnnualMaintenancePrice() As Double
            Dim results() As Object = Me.Invoke("GetAnnualMaintenancePrice", New Object(-1) {})
            ' This price is not per account, although RenewAnnualMaintenance does take
            ' AccountInfo. Any per-account adjustment is not visible from this call.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetAnnualMaintenancePriceAsync()
            Me.GetAnnualMaintenancePriceAsync(Nothing)
        End Sub

        Public Overloads Sub GetAnnualMaintenancePriceAsync(ByVal userState As Object)
            If (Me.GetAnnualMaintenancePriceOperationCompleted Is Nothing) Then
                Me.GetAnnualMaintenancePriceOperationCompleted = AddressOf Me.OnGetAnnualMaintenancePriceOperationCompleted
            End If
            Me.InvokeAsync("GetAnnualMaintenancePrice", New Object(-1) {}, Me.GetAnnualMaintenancePriceOperationCompleted, userState)
        End Sub

        Private Sub OnGetAnnualMaintenancePriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAnnualMaintenancePriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAnnualMaintenancePriceCompleted(Me, New GetAnnualMaintenancePriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetCheckGuardPaymentDue", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckGuardPaymentDue(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetCheckGuardPaymentDue", New Object() {AccountInfo})
            ' A caller that skips payment when this returns 0 would also skip it when the server
            ' sent no value.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetCheckGuardPaymentDueAsync(ByVal AccountInfo As AccountInfo)
            Me.GetCheckGuardPaymentDueAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetCheckGuardPaymentDueAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetCheckGuardPaymentDueOperationCompleted Is Nothing) Then
                Me.GetCheckGuardPaymentDueOperationCompleted = AddressOf Me.OnGetCheckGuardPaymentDueOperationCompleted
            End If
            Me.InvokeAsync("GetCheckGuardPaymentDue", New Object() {AccountInfo}, Me.GetCheckGuardPaymentDueOperationCompleted, userState)
        End Sub

        Private Sub OnGetCheckGuardPaymentDueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckGuardPaymentDueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckGuardPaymentDueCompleted(Me, New GetCheckGuardPaymentDueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetCheckGuardRetentionBalance", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckGuardRetentionBalance(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetCheckGuardRetentionBalance", New Object() {AccountInfo})
            ' The balance is read fresh on each call. After AddCheckGuardRetention returns True,
            ' call this again to see the new balance, because the Boolean carries no amount.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetCheckGuardRetentionBalanceAsync(ByVal AccountInfo As AccountInfo)
            Me.GetCheckGuardRetentionBalanceAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetCheckGuardRetentionBalanceAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetCheckGuardRetentionBalanceOperationCompleted Is Nothing) Then
                Me.GetCheckGuardRetentionBalanceOperationCompleted = AddressOf Me.OnGetCheckGuardRetentionBalanceOperationCompleted
            End If
            Me.InvokeAsync("GetCheckGuardRetentionBalance", New Object() {AccountInfo}, Me.GetCheckGuardRetentionBalanceOperationCompleted, userState)
        End Sub

        Private Sub OnGetCheckGuardRetentionBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckGuardRetentionBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckGuardRetentionBalanceCompleted(Me, New GetCheckGuardRetentionBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The xsd:dateTime value from the server becomes a Date. An absent value converts to the
        ''' default Date, 1 January of year 1, so that value is best read as "no date".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetCheckGuardExpirationDate", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCheckGuardExpirationDate(ByVal AccountInfo As AccountInfo) As Date
            Dim results() As Object = Me.Invoke("GetCheckGuardExpirationDate", New Object() {AccountInfo})
            ' Because the default Date is earlier than any real date, a test such as result <
            ' Today treats a missing expiration date as already expired.
            Return CType(results(0),Date)
        End Function

        Public Overloads Sub GetCheckGuardExpirationDateAsync(ByVal AccountInfo As AccountInfo)
            Me.GetCheckGuardExpirationDateAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetCheckGuardExpirationDateAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetCheckGuardExpirationDateOperationCompleted Is Nothing) Then
                Me.GetCheckGuardExpirationDateOperationCompleted = AddressOf Me.OnGetCheckGuardExpirationDateOperationCompleted
            End If
            Me.InvokeAsync("GetCheckGuardExpirationDate", New Object() {AccountInfo}, Me.GetCheckGuardExpirationDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetCheckGuardExpirationDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCheckGuardExpirationDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCheckGuardExpirationDateCompleted(Me, New GetCheckGuardExpirationDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetRentalPaymentDue", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRentalPaymentDue(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetRentalPaymentDue", New Object() {AccountInfo})
            ' The amount due is returned without rounding. Round it to cents before showing it or
            ' comparing it with an amount the user entered.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetRentalPaymentDueAsync(ByVal AccountInfo As AccountInfo)
            Me.GetRentalPaymentDueAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetRentalPaymentDueAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetRentalPaymentDueOperationCompleted Is Nothing) Then
                Me.GetRentalPaymentDueOperationCompleted = AddressOf Me.OnGetRentalPaymentDueOperationCompleted
            End If
            Me.InvokeAsync("GetRentalPaymentDue", New Object() {AccountInfo}, Me.GetRentalPaymentDueOperationCompleted, userState)
        End Sub

        Private Sub OnGetRentalPaymentDueOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRentalPaymentDueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRentalPaymentDueCompleted(Me, New GetRentalPaymentDueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same Date conversion as GetCheckGuardExpirationDate. An absent value reads as the
        ''' default Date, not as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetMaintenanceExpirationDate", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaintenanceExpirationDate(ByVal AccountInfo As AccountInfo) As Date
            Dim results() As Object = Me.Invoke("GetMaintenanceExpirationDate", New Object() {AccountInfo})
            ' A missing date formats as the first day of year 1, so check for that value before
            ' showing the date to a user.
            Return CType(results(0),Date)
        End Function

        Public Overloads Sub GetMaintenanceExpirationDateAsync(ByVal AccountInfo As AccountInfo)
            Me.GetMaintenanceExpirationDateAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetMaintenanceExpirationDateAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetMaintenanceExpirationDateOperationCompleted Is Nothing) Then
                Me.GetMaintenanceExpirationDateOperationCompleted = AddressOf Me.OnGetMaintenanceExpirationDateOperationCompleted
            End If
            Me.InvokeAsync("GetMaintenanceExpirationDate", New Object() {AccountInfo}, Me.GetMaintenanceExpirationDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetMaintenanceExpirationDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMaintenanceExpirationDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMaintenanceExpirationDateCompleted(Me, New GetMaintenanceExpirationDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same Date conversion rule as the other date lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetNextRentalPayDate", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNextRentalPayDate(ByVal AccountInfo As AccountInfo) As Date
            Dim results() As Object = Me.Invoke("GetNextRentalPayDate", New Object() {AccountInfo})
            ' A missing next pay date compares as earlier than today. A test for overdue rental
            ' payments would therefore fire when no date came back.
            Return CType(results(0),Date)
        End Function

        Public Overloads Sub GetNextRentalPayDateAsync(ByVal AccountInfo As AccountInfo)
            Me.GetNextRentalPayDateAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetNextRentalPayDateAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetNextRentalPayDateOperationCompleted Is Nothing) Then
                Me.GetNextRentalPayDateOperationCompleted = AddressOf Me.OnGetNextRentalPayDateOperationCompleted
            End If
            Me.InvokeAsync("GetNextRentalPayDate", New Object() {AccountInfo}, Me.GetNextRentalPayDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetNextRentalPayDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNextRentalPayDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNextRentalPayDateCompleted(Me, New GetNextRentalPayDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetBalanceRemaining", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBalanceRemaining(ByVal AccountInfo As AccountInfo) As Double
            Dim results() As Object = Me.Invoke("GetBalanceRemaining", New Object() {AccountInfo})
            ' The remaining balance is a Double like the other amounts. Values such as 0.1 plus
            ' 0.2 do not add to exactly 0.3, so compare balances with a tolerance or round them
            ' first.
            Return CType(results(0),Double)
        End Function

        Public Overloads Sub GetBalanceRemainingAsync(ByVal AccountInfo As AccountInfo)
            Me.GetBalanceRemainingAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetBalanceRemainingAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetBalanceRemainingOperationCompleted Is Nothing) Then
                Me.GetBalanceRemainingOperationCompleted = AddressOf Me.OnGetBalanceRemainingOperationCompleted
            End If
            Me.InvokeAsync("GetBalanceRemaining", New Object() {AccountInfo}, Me.GetBalanceRemainingOperationCompleted, userState)
        End Sub

        Private Sub OnGetBalanceRemainingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBalanceRemainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBalanceRemainingCompleted(Me, New GetBalanceRemainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns free text, unlike GetLeaseType, which returns the RegisteredProducts
        ''' enumeration. Compare the text as it arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetRentalType", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRentalType(ByVal AccountInfo As AccountInfo) As String
            Dim results() As Object = Me.Invoke("GetRentalType", New Object() {AccountInfo})
            ' With Option Compare Binary, the Visual Basic default, the = operator compares this
            ' text case-sensitively. Text from the server in a different case will not match a
            ' literal in the caller's code.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetRentalTypeAsync(ByVal AccountInfo As AccountInfo)
            Me.GetRentalTypeAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetRentalTypeAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetRentalTypeOperationCompleted Is Nothing) Then
                Me.GetRentalTypeOperationCompleted = AddressOf Me.OnGetRentalTypeOperationCompleted
            End If
            Me.InvokeAsync("GetRentalType", New Object() {AccountInfo}, Me.GetRentalTypeOperationCompleted, userState)
        End Sub

        Private Sub OnGetRentalTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRentalTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRentalTypeCompleted(Me, New GetRentalTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The server sends the enumeration member's name as text. If that text matches no
        ''' RegisteredProducts member, deserialisation fails with an exception, on the blocking call
        ''' or in Error on the async path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/GetLeaseType", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLeaseType(ByVal AccountInfo As AccountInfo) As RegisteredProducts
            Dim results() As Object = Me.Invoke("GetLeaseType", New Object() {AccountInfo})
            ' results(0) is a boxed RegisteredProducts value, and CType unboxes it. If it were
            ' Nothing, the conversion would give the member whose value is 0.
            Return CType(results(0),RegisteredProducts)
        End Function

        Public Overloads Sub GetLeaseTypeAsync(ByVal AccountInfo As AccountInfo)
            Me.GetLeaseTypeAsync(AccountInfo, Nothing)
        End Sub

        Public Overloads Sub GetLeaseTypeAsync(ByVal AccountInfo As AccountInfo, ByVal userState As Object)
            If (Me.GetLeaseTypeOperationCompleted Is Nothing) Then
                Me.GetLeaseTypeOperationCompleted = AddressOf Me.OnGetLeaseTypeOperationCompleted
            End If
            ' The enumeration result reaches handlers in the event arguments. A failed conversion
            ' on the server's text arrives there as Error, not as an exception from this method.
            Me.InvokeAsync("GetLeaseType", New Object() {AccountInfo}, Me.GetLeaseTypeOperationCompleted, userState)
        End Sub

        Private Sub OnGetLeaseTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLeaseTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLeaseTypeCompleted(Me, New GetLeaseTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The lower-case g matches the operation name on the server. XML names are case-sensitive,
        ''' so the name string, the SoapAction and the wrapper element must keep this spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://inhouse.cyviniainc.com/getPaymentAddress", RequestNamespace:="http://inhouse.cyviniainc.com/", ResponseNamespace:="http://inhouse.cyviniainc.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPaymentAddress() As String
            Dim results() As Object = Me.Invoke("getPaymentAddress", New Object(-1) {})
            ' This takes no arguments, so every caller gets the same text from the server. A
            ' missing value reaches the caller as Nothing.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub getPaymentAddressAsync()
            Me.getPaymentAddressAsync(Nothing)
        End Sub

        Public Overloads Sub getPaymentAddressAsync(ByVal userState As Object)
            If (Me.getPaymentAddressOperationCompleted Is Nothing) Then
                Me.getPaymentAddressOperationCompleted = AddressOf Me.OngetPaymentAddressOperationCompleted
            End If
            ' The async request uses the same lower-case name string as the blocking call.
            ' Changing its case in only one of the two would break that path alone.
            Me.InvokeAsync("getPaymentAddress", New Object(-1) {}, Me.getPaymentAddressOperationCompleted, userState)
        End Sub

        Private Sub OngetPaymentAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.getPaymentAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getPaymentAddressCompleted(Me, New getPaymentAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows passes straight through to the base method. It cancels the pending asynchronous
        ''' call that was started with this same userState object. Calls started through the
        ''' overloads without userState used Nothing, so give each call its own userState if it must
        ''' be cancelled individually.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base method looks for a pending call by the userState reference it was started
            ' with. Passing an equal but different object does not match that call.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for an absolute address whose host is the name "localhost", compared
        ''' without regard to case, on port 1024 or above. An address with the host given as an IP
        ''' address does not match, even when it is the loopback address. Port 80 or 443 on
        ''' localhost also returns False. Nothing and the empty string return False before any
        ''' parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Covers the Nothing and empty cases before System.Uri is built, because Uri would
            ' throw on either. The second test compares references with String.Empty.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An empty or missing address counts as not local. The constructor's Else branch
                ' is then taken, and the Url setter's first test fails.
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed address. A bad
            ' value in the MelvaLor_TCInHouse_Service setting therefore makes the constructor
            ' throw before any call is attempted. A bad value assigned later makes the Url setter
            ' throw before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. For example, localhost:8080 is treated as local, but
            ' localhost:80 is not. A development server on a high port therefore gets default
            ' credentials automatically, and a normal web server on the same machine does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Worked examples: localhost:1024 and LOCALHOST:8080 both reach this line.
                ' localhost:1023 does not, and neither does localhost with no port, which an http
                ' address reports as port 80.
                Return true
            End If
            ' This covers every other case, including remote hosts, localhost on a low port, and
            ' an IP address written in place of the host name.
            Return false
        End Function
    End Class

End Namespace
