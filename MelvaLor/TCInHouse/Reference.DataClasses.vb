Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TCInHouse

    ''' <summary>
    ''' Shape of a customer account as exchanged with the account service. XmlSerializer maps each
    ''' public read/write property to an element of the same name in the XmlType namespace, writing
    ''' elements in declaration order. Renaming, reordering or changing the namespace therefore
    ''' changes the XML the service sees. Serializable also lets runtime formatters copy every
    ''' private field. DebuggerStepThrough makes the debugger step over these accessors, so set
    ''' breakpoints in the callers instead. This file is rewritten whenever the web reference is
    ''' updated, so edits made here do not last.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://inhouse.belmevik.com/")>  _
    Public Class CustomerAccount

        ''' <summary>
        ''' String fields left as Nothing are left out of the XML, while an empty string is written
        ''' as an empty element. The two cases reach the service differently. A new instance has
        ''' every string field as Nothing, since the class sets no initial values.
        ''' </summary>
        Private faxField As String

        ''' <summary>
        ''' Phone, Phone1, Phone2, AlternatePhone and Fax are five separate strings. The class never
        ''' copies one into another and never checks that they differ, so each reaches the XML only
        ''' as it was set.
        ''' </summary>
        Private phoneField As String

        ''' <summary>
        ''' Held as text, so an account number such as "007421" keeps its two leading zeros; as an
        ''' Integer it would become 7421. AccountInfo and CheckData each declare their own
        ''' AccountNumber, and nothing links the three.
        ''' </summary>
        Private accountNumberField As String

        ''' <summary>
        ''' ProductID and ProductKey are independent strings. CardData carries its own ProductKey,
        ''' and nothing in this class fills it.
        ''' </summary>
        Private productIDField As String

        Private productKeyField As String

        ''' <summary>
        ''' A String like the account number, so digits, letters and padding are kept exactly as
        ''' given and no numeric range applies.
        ''' </summary>
        Private storeNumberField As String

        Private companyNameField As String

        Private address1Field As String

        Private address2Field As String

        Private cityField As String

        Private stateField As String

        ''' <summary>
        ''' Text keeps a code such as "02134" whole, while an Integer would turn it into 2134.
        ''' Nothing here checks its length or whether it contains a dash.
        ''' </summary>
        Private zipCodeField As String

        Private phone1Field As String

        Private alternatePhoneField As String

        Private phone2Field As String

        ''' <summary>
        ''' Owner1 and Owner2 are two independent name slots. Nothing requires Owner1 to be filled
        ''' before Owner2, and either may be sent alone.
        ''' </summary>
        Private owner1Field As String

        Private owner2Field As String

        Private emailField As String

        ''' <summary>
        ''' Written as element text like every other string in this class. The serializer escapes
        ''' characters such as &lt; and &amp; on the way out, and the reader unescapes them, so the
        ''' service receives the text exactly as set.
        ''' </summary>
        Private passwordField As String

        ''' <summary>
        ''' A String, so values such as "1.10" and "1.9" are kept as written. Compared as text,
        ''' "1.10" sorts before "1.9" because '1' is less than '9' in the third character, so any
        ''' ordering of versions has to parse them first.
        ''' </summary>
        Private currentVersionField As String

        Private resellerField As String

        ''' <summary>
        ''' A String here, while CardData.CardType is the CardTypes enum. Moving a value between the
        ''' two needs a conversion the caller writes, and a string that names no enum member cannot
        ''' be converted by name.
        ''' </summary>
        Private cardTypeField As String

        Private cardHoldersNameField As String

        Private cardBillingAddressField As String

        Private cardBillingCityField As String

        Private cardBillingStateField As String

        Private cardBillingZipField As String

        ''' <summary>
        ''' A String, so separators and leading zeros survive. CardData.CardNumber is a Long: a
        ''' value like "0012-3456" must lose its dash before parsing, and Long.Parse("00123456")
        ''' then yields 123456, dropping both zeros.
        ''' </summary>
        Private cardNumberField As String

        ''' <summary>
        ''' Free text, so any layout is accepted unchanged and only the service decides whether it
        ''' can read it. CardData holds the same kind of value as CardExpDate, also a String.
        ''' </summary>
        Private cardExpireDateField As String

        ''' <summary>
        ''' Text keeps a code such as "012" at three characters, while an Integer would store 12.
        ''' CardData's CardCVVCode is likewise a String, so the value can be assigned across without
        ''' conversion.
        ''' </summary>
        Private cardSecurityCodeField As String

        ''' <summary>
        ''' Boolean, Double, Integer and Date fields have no Nothing state and no matching Specified
        ''' member, so they are always written. When never set, False, 0 and Date.MinValue go out as
        ''' real values. An element missing from a reply leaves those same defaults in place.
        ''' </summary>
        Private autoReplenishField As Boolean

        ''' <summary>
        ''' A Double like the charge amounts, sent as 0 when never set. Nothing in this class ties
        ''' it to AutoReplenish being True.
        ''' </summary>
        Private autoReplenishAmountField As Double

        ''' <summary>
        ''' A second full set of card fields alongside the Card* fields above. The two sets are
        ''' stored and sent independently, and nothing in this class copies one into the other.
        ''' </summary>
        Private newCardTypeField As String

        Private newCardHoldersNameField As String

        Private newCardBillingAddressField As String

        Private newCardBillingCityField As String

        Private newCardBillingStateField As String

        Private newCardBillingZipField As String

        ''' <summary>
        ''' Pairs by name with CardNumber. Both are Strings, so a value moves between them by plain
        ''' assignment, but nothing here does that.
        ''' </summary>
        Private newCardNumberField As String

        Private newCardExpireDateField As String

        Private newCardSecurityCodeField As String

        ''' <summary>
        ''' An instance filled only with address changes still tells the service False here unless
        ''' this is set first. A False sent this way looks the same as a deliberate False.
        ''' </summary>
        Private hasCheckGuardAccountField As Boolean

        ''' <summary>
        ''' Inactive and InactiveReason are independent. A reason may be set while Inactive is
        ''' False, and Inactive may be True while InactiveReason is left Nothing and omitted from
        ''' the XML.
        ''' </summary>
        Private inactiveField As Boolean

        Private inactiveReasonField As String

        ''' <summary>
        ''' Any Integer from -2,147,483,648 to 2,147,483,647 is stored and sent as its decimal
        ''' digits. A negative count is accepted as is.
        ''' </summary>
        Private authorizedUpdatesField As Integer

        ''' <summary>
        ''' IsShutDown and AuthorizedUpdates are Integers, not Booleans, and this class places no
        ''' limit on their range.
        ''' </summary>
        Private isShutDownField As Integer

        ''' <summary>
        ''' A never-set LastLogin is Date.MinValue and is serialized as that date, not left out.
        ''' </summary>
        Private lastLoginField As Date

        ''' <summary>
        ''' Every property in this class is a plain pass-through: the getter returns the field, and
        ''' the setter stores value with no trimming, length check or change notification. Setting a
        ''' string back to Nothing drops its element from the next XML written.
        ''' </summary>
        Public Property Fax() As String
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property

        ''' <summary>
        ''' Phone and Phone1 have separate fields and separate elements. A value set through one is
        ''' never visible through the other.
        ''' </summary>
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property

        Public Property ProductID() As String
            Get
                Return Me.productIDField
            End Get
            Set
                Me.productIDField = value
            End Set
        End Property

        Public Property ProductKey() As String
            Get
                Return Me.productKeyField
            End Get
            Set
                Me.productKeyField = value
            End Set
        End Property

        Public Property StoreNumber() As String
            Get
                Return Me.storeNumberField
            End Get
            Set
                Me.storeNumberField = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property

        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored unchanged whatever its form. This class does not check State against ZipCode or
        ''' City.
        ''' </summary>
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property

        Public Property ZipCode() As String
            Get
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property

        Public Property Phone1() As String
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property

        Public Property AlternatePhone() As String
            Get
                Return Me.alternatePhoneField
            End Get
            Set
                Me.alternatePhoneField = value
            End Set
        End Property

        Public Property Phone2() As String
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property

        Public Property Owner1() As String
            Get
                Return Me.owner1Field
            End Get
            Set
                Me.owner1Field = value
            End Set
        End Property

        Public Property Owner2() As String
            Get
                Return Me.owner2Field
            End Get
            Set
                Me.owner2Field = value
            End Set
        End Property

        ''' <summary>
        ''' No format check happens here, so an address without an @ reaches the service unchanged.
        ''' </summary>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

        Public Property CurrentVersion() As String
            Get
                Return Me.currentVersionField
            End Get
            Set
                Me.currentVersionField = value
            End Set
        End Property

        Public Property Reseller() As String
            Get
                Return Me.resellerField
            End Get
            Set
                Me.resellerField = value
            End Set
        End Property

        Public Property CardType() As String
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property

        Public Property CardHoldersName() As String
            Get
                Return Me.cardHoldersNameField
            End Get
            Set
                Me.cardHoldersNameField = value
            End Set
        End Property

        Public Property CardBillingAddress() As String
            Get
                Return Me.cardBillingAddressField
            End Get
            Set
                Me.cardBillingAddressField = value
            End Set
        End Property

        Public Property CardBillingCity() As String
            Get
                Return Me.cardBillingCityField
            End Get
            Set
                Me.cardBillingCityField = value
            End Set
        End Property

        Public Property CardBillingState() As String
            Get
                Return Me.cardBillingStateField
            End Get
            Set
                Me.cardBillingStateField = value
            End Set
        End Property

        Public Property CardBillingZip() As String
            Get
                Return Me.cardBillingZipField
            End Get
            Set
                Me.cardBillingZipField = value
            End Set
        End Property

        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property

        Public Property CardExpireDate() As String
            Get
                Return Me.cardExpireDateField
            End Get
            Set
                Me.cardExpireDateField = value
            End Set
        End Property

        Public Property CardSecurityCode() As String
            Get
                Return Me.cardSecurityCodeField
            End Get
            Set
                Me.cardSecurityCodeField = value
            End Set
        End Property

        Public Property AutoReplenish() As Boolean
            Get
                Return Me.autoReplenishField
            End Get
            Set
                Me.autoReplenishField = value
            End Set
        End Property

        Public Property AutoReplenishAmount() As Double
            Get
                Return Me.autoReplenishAmountField
            End Get
            Set
                Me.autoReplenishAmountField = value
            End Set
        End Property

        ''' <summary>
        ''' Like CardType, a String rather than the CardTypes enum used by CardData.
        ''' </summary>
        Public Property NewCardType() As String
            Get
                Return Me.newCardTypeField
            End Get
            Set
                Me.newCardTypeField = value
            End Set
        End Property

        Public Property NewCardHoldersName() As String
            Get
                Return Me.newCardHoldersNameField
            End Get
            Set
                Me.newCardHoldersNameField = value
            End Set
        End Property

        Public Property NewCardBillingAddress() As String
            Get
                Return Me.newCardBillingAddressField
            End Get
            Set
                Me.newCardBillingAddressField = value
            End Set
        End Property

        Public Property NewCardBillingCity() As String
            Get
                Return Me.newCardBillingCityField
            End Get
            Set
                Me.newCardBillingCityField = value
            End Set
        End Property

        Public Property NewCardBillingState() As String
            Get
                Return Me.newCardBillingStateField
            End Get
            Set
                Me.newCardBillingStateField = value
            End Set
        End Property

        Public Property NewCardBillingZip() As String
            Get
                Return Me.newCardBillingZipField
            End Get
            Set
                Me.newCardBillingZipField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting NewCardNumber leaves CardNumber unchanged. Both are written, each under its own
        ''' element.
        ''' </summary>
        Public Property NewCardNumber() As String
            Get
                Return Me.newCardNumberField
            End Get
            Set
                Me.newCardNumberField = value
            End Set
        End Property

        Public Property NewCardExpireDate() As String
            Get
                Return Me.newCardExpireDateField
            End Get
            Set
                Me.newCardExpireDateField = value
            End Set
        End Property

        Public Property NewCardSecurityCode() As String
            Get
                Return Me.newCardSecurityCodeField
            End Get
            Set
                Me.newCardSecurityCodeField = value
            End Set
        End Property

        Public Property HasCheckGuardAccount() As Boolean
            Get
                Return Me.hasCheckGuardAccountField
            End Get
            Set
                Me.hasCheckGuardAccountField = value
            End Set
        End Property

        Public Property Inactive() As Boolean
            Get
                Return Me.inactiveField
            End Get
            Set
                Me.inactiveField = value
            End Set
        End Property

        Public Property InactiveReason() As String
            Get
                Return Me.inactiveReasonField
            End Get
            Set
                Me.inactiveReasonField = value
            End Set
        End Property

        Public Property AuthorizedUpdates() As Integer
            Get
                Return Me.authorizedUpdatesField
            End Get
            Set
                Me.authorizedUpdatesField = value
            End Set
        End Property

        ''' <summary>
        ''' Compare PF_Results.ExtraData_ForceShutDown, which is a Boolean. Nothing in these classes
        ''' converts one into the other, so a caller mapping between them chooses the mapping
        ''' itself.
        ''' </summary>
        Public Property IsShutDown() As Integer
            Get
                Return Me.isShutDownField
            End Get
            Set
                Me.isShutDownField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes a Date together with its Kind. A Utc value gets a trailing Z, a
        ''' Local one gets the machine's offset, and an Unspecified one gets no zone at all. A value
        ''' read back with an offset is converted to local time, so check Kind before comparing
        ''' login times.
        ''' </summary>
        Public Property LastLogin() As Date
            Get
                Return Me.lastLoginField
            End Get
            Set
                Me.lastLoginField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The payment result type, exposed as Result by the three payment completed-event wrappers
    ''' below. It follows the same XmlSerializer naming, ordering and default-value rules as
    ''' CustomerAccount. Most fields are strings kept exactly as received, so no number or date
    ''' inside them is parsed here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://inhouse.belmevik.com/")>  _
    Public Class PF_Results

        ''' <summary>
        ''' XmlSerializer sends enum members by their names. If the reply carries a name the client
        ''' enum does not define, reading it throws. Both status enums must therefore stay in step
        ''' with the service.
        ''' </summary>
        Private processorStatusField As ProcessorStatusCodes

        ''' <summary>
        ''' Read from the reply by member name, like ProcessorStatus. When the element is absent,
        ''' the field keeps the enum's 0 value, which reads the same as a member whose value is 0,
        ''' if the enum defines one.
        ''' </summary>
        Private requestStatusField As RequestStatusCodes

        ''' <summary>
        ''' A free-text companion to RequestStatus. Nothing here keeps the two in agreement, so code
        ''' testing for success should pick one and use it consistently.
        ''' </summary>
        Private requestStatusStringField As String

        ''' <summary>
        ''' The Fraud_ values arrive as text. If they hold numbers, comparing them as strings
        ''' misorders them ("9" sorts after "10"), so parse them, for example with Double.Parse and
        ''' CultureInfo.InvariantCulture, before any threshold test.
        ''' </summary>
        Private fraud_FraudConfidenceField As String

        Private fraud_FraudResultCodeField As String

        Private fraud_FraudResultField As String

        Private fraud_OrderScoreField As String

        Private fraud_TotalScoreField As String

        ''' <summary>
        ''' Transaction_AuthCode and Overview_AuthCode are two separate elements. This class does
        ''' not copy one into the other, so either may be Nothing while the other is filled.
        ''' </summary>
        Private transaction_AuthCodeField As String

        Private transaction_InputEnvironmentField As String

        Private transaction_SecurityIndicatorField As String

        Private transaction_TypeField As String

        ''' <summary>
        ''' CardProcResp_CcErrCode and CardProcResp_CcReturnMsg have same-named twins among the
        ''' Overview_ fields. Each pair is read from different elements and is not reconciled here.
        ''' </summary>
        Private cardProcResp_CcErrCodeField As String

        Private cardProcResp_CcReturnMsgField As String

        Private cardProcResp_ProcReturnCodeField As String

        Private cardProcResp_ProcReturnMsgField As String

        ''' <summary>
        ''' A String status, separate from the ProcessorStatus and RequestStatus enums. Its values
        ''' are not checked against either of them.
        ''' </summary>
        Private cardProcResp_StatusField As String

        ''' <summary>
        ''' Held as text. Parsing "12.50" with Double.Parse under a culture that uses the point as a
        ''' group separator gives 1250, so parse with CultureInfo.InvariantCulture if the text uses
        ''' a point for decimals.
        ''' </summary>
        Private currentTotals_TotalField As String

        Private overview_AuthCodeField As String

        Private overview_CcErrCodeField As String

        Private overview_CcReturnMsgField As String

        ''' <summary>
        ''' Overview_DateTime is a String, not a Date, so it is kept as received and is never parsed
        ''' or converted between time zones here.
        ''' </summary>
        Private overview_DateTimeField As String

        ''' <summary>
        ''' Shares its suffix with Fraud_FraudConfidence, but the two are distinct elements and may
        ''' hold different values.
        ''' </summary>
        Private overview_FraudConfidenceField As String

        Private overview_FraudWeightField As String

        Private overview_NoticeField As String

        ''' <summary>
        ''' A String. Nothing here compares it with the OrderID sent in CardData or CheckData.
        ''' </summary>
        Private overview_OrderIDField As String

        Private overview_TransactionIDField As String

        Private overview_TransactionStatusField As String

        ''' <summary>
        ''' Stays Nothing when the service sends no such element, so String.IsNullOrEmpty covers
        ''' both the absent and the empty case.
        ''' </summary>
        Private extraData_ServerErrorField As String

        ''' <summary>
        ''' Text, so leading zeros and letters arrive intact.
        ''' </summary>
        Private extraData_SerialNumberField As String

        ''' <summary>
        ''' If the service omits any of these three elements, they read back as 0, Date.MinValue and
        ''' False. Those look the same as values the service actually sent.
        ''' </summary>
        Private extraData_InvoiceNoField As Long

        Private extraData_ExpirationDateField As Date

        Private extraData_ForceShutDownField As Boolean

        ''' <summary>
        ''' Eight untyped string slots; this class gives them no meaning and no format.
        ''' </summary>
        Private extraData_1Field As String

        Private extraData_2Field As String

        Private extraData_3Field As String

        Private extraData_4Field As String

        Private extraData_5Field As String

        Private extraData_6Field As String

        Private extraData_7Field As String

        Private extraData_8Field As String

        ''' <summary>
        ''' The setter accepts any value cast to the enum, including numbers no member names.
        ''' XmlSerializer cannot write such a value by name and fails if this object is ever
        ''' serialized.
        ''' </summary>
        Public Property ProcessorStatus() As ProcessorStatusCodes
            Get
                Return Me.processorStatusField
            End Get
            Set
                Me.processorStatusField = value
            End Set
        End Property

        Public Property RequestStatus() As RequestStatusCodes
            Get
                Return Me.requestStatusField
            End Get
            Set
                Me.requestStatusField = value
            End Set
        End Property

        Public Property RequestStatusString() As String
            Get
                Return Me.requestStatusStringField
            End Get
            Set
                Me.requestStatusStringField = value
            End Set
        End Property

        Public Property Fraud_FraudConfidence() As String
            Get
                Return Me.fraud_FraudConfidenceField
            End Get
            Set
                Me.fraud_FraudConfidenceField = value
            End Set
        End Property

        Public Property Fraud_FraudResultCode() As String
            Get
                Return Me.fraud_FraudResultCodeField
            End Get
            Set
                Me.fraud_FraudResultCodeField = value
            End Set
        End Property

        Public Property Fraud_FraudResult() As String
            Get
                Return Me.fraud_FraudResultField
            End Get
            Set
                Me.fraud_FraudResultField = value
            End Set
        End Property

        Public Property Fraud_OrderScore() As String
            Get
                Return Me.fraud_OrderScoreField
            End Get
            Set
                Me.fraud_OrderScoreField = value
            End Set
        End Property

        Public Property Fraud_TotalScore() As String
            Get
                Return Me.fraud_TotalScoreField
            End Get
            Set
                Me.fraud_TotalScoreField = value
            End Set
        End Property

        Public Property Transaction_AuthCode() As String
            Get
                Return Me.transaction_AuthCodeField
            End Get
            Set
                Me.transaction_AuthCodeField = value
            End Set
        End Property

        Public Property Transaction_InputEnvironment() As String
            Get
                Return Me.transaction_InputEnvironmentField
            End Get
            Set
                Me.transaction_InputEnvironmentField = value
            End Set
        End Property

        Public Property Transaction_SecurityIndicator() As String
            Get
                Return Me.transaction_SecurityIndicatorField
            End Get
            Set
                Me.transaction_SecurityIndicatorField = value
            End Set
        End Property

        Public Property Transaction_Type() As String
            Get
                Return Me.transaction_TypeField
            End Get
            Set
                Me.transaction_TypeField = value
            End Set
        End Property

        Public Property CardProcResp_CcErrCode() As String
            Get
                Return Me.cardProcResp_CcErrCodeField
            End Get
            Set
                Me.cardProcResp_CcErrCodeField = value
            End Set
        End Property

        Public Property CardProcResp_CcReturnMsg() As String
            Get
                Return Me.cardProcResp_CcReturnMsgField
            End Get
            Set
                Me.cardProcResp_CcReturnMsgField = value
            End Set
        End Property

        Public Property CardProcResp_ProcReturnCode() As String
            Get
                Return Me.cardProcResp_ProcReturnCodeField
            End Get
            Set
                Me.cardProcResp_ProcReturnCodeField = value
            End Set
        End Property

        Public Property CardProcResp_ProcReturnMsg() As String
            Get
                Return Me.cardProcResp_ProcReturnMsgField
            End Get
            Set
                Me.cardProcResp_ProcReturnMsgField = value
            End Set
        End Property

        Public Property CardProcResp_Status() As String
            Get
                Return Me.cardProcResp_StatusField
            End Get
            Set
                Me.cardProcResp_StatusField = value
            End Set
        End Property

        Public Property CurrentTotals_Total() As String
            Get
                Return Me.currentTotals_TotalField
            End Get
            Set
                Me.currentTotals_TotalField = value
            End Set
        End Property

        Public Property Overview_AuthCode() As String
            Get
                Return Me.overview_AuthCodeField
            End Get
            Set
                Me.overview_AuthCodeField = value
            End Set
        End Property

        Public Property Overview_CcErrCode() As String
            Get
                Return Me.overview_CcErrCodeField
            End Get
            Set
                Me.overview_CcErrCodeField = value
            End Set
        End Property

        Public Property Overview_CcReturnMsg() As String
            Get
                Return Me.overview_CcReturnMsgField
            End Get
            Set
                Me.overview_CcReturnMsgField = value
            End Set
        End Property

        ''' <summary>
        ''' To use this as a Date, parse it, for example with DateTime.TryParse, which returns False
        ''' instead of throwing on text it cannot read.
        ''' </summary>
        Public Property Overview_DateTime() As String
            Get
                Return Me.overview_DateTimeField
            End Get
            Set
                Me.overview_DateTimeField = value
            End Set
        End Property

        Public Property Overview_FraudConfidence() As String
            Get
                Return Me.overview_FraudConfidenceField
            End Get
            Set
                Me.overview_FraudConfidenceField = value
            End Set
        End Property

        Public Property Overview_FraudWeight() As String
            Get
                Return Me.overview_FraudWeightField
            End Get
            Set
                Me.overview_FraudWeightField = value
            End Set
        End Property

        Public Property Overview_Notice() As String
            Get
                Return Me.overview_NoticeField
            End Get
            Set
                Me.overview_NoticeField = value
            End Set
        End Property

        Public Property Overview_OrderID() As String
            Get
                Return Me.overview_OrderIDField
            End Get
            Set
                Me.overview_OrderIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Held as text, so an identifier with letters, or one longer than a Long could hold,
        ''' arrives intact.
        ''' </summary>
        Public Property Overview_TransactionID() As String
            Get
                Return Me.overview_TransactionIDField
            End Get
            Set
                Me.overview_TransactionIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Yet another status, alongside CardProcResp_Status and the two enums. The class does not
        ''' rank or combine them.
        ''' </summary>
        Public Property Overview_TransactionStatus() As String
            Get
                Return Me.overview_TransactionStatusField
            End Get
            Set
                Me.overview_TransactionStatusField = value
            End Set
        End Property

        Public Property ExtraData_ServerError() As String
            Get
                Return Me.extraData_ServerErrorField
            End Get
            Set
                Me.extraData_ServerErrorField = value
            End Set
        End Property

        Public Property ExtraData_SerialNumber() As String
            Get
                Return Me.extraData_SerialNumberField
            End Get
            Set
                Me.extraData_SerialNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' A Long, so a value sent with leading zeros, such as 000123, reads back as 123.
        ''' </summary>
        Public Property ExtraData_InvoiceNo() As Long
            Get
                Return Me.extraData_InvoiceNoField
            End Get
            Set
                Me.extraData_InvoiceNoField = value
            End Set
        End Property

        Public Property ExtraData_ExpirationDate() As Date
            Get
                Return Me.extraData_ExpirationDateField
            End Get
            Set
                Me.extraData_ExpirationDateField = value
            End Set
        End Property

        Public Property ExtraData_ForceShutDown() As Boolean
            Get
                Return Me.extraData_ForceShutDownField
            End Get
            Set
                Me.extraData_ForceShutDownField = value
            End Set
        End Property

        Public Property ExtraData_1() As String
            Get
                Return Me.extraData_1Field
            End Get
            Set
                Me.extraData_1Field = value
            End Set
        End Property

        Public Property ExtraData_2() As String
            Get
                Return Me.extraData_2Field
            End Get
            Set
                Me.extraData_2Field = value
            End Set
        End Property

        Public Property ExtraData_3() As String
            Get
                Return Me.extraData_3Field
            End Get
            Set
                Me.extraData_3Field = value
            End Set
        End Property

        Public Property ExtraData_4() As String
            Get
                Return Me.extraData_4Field
            End Get
            Set
                Me.extraData_4Field = value
            End Set
        End Property

        Public Property ExtraData_5() As String
            Get
                Return Me.extraData_5Field
            End Get
            Set
                Me.extraData_5Field = value
            End Set
        End Property

        Public Property ExtraData_6() As String
            Get
                Return Me.extraData_6Field
            End Get
            Set
                Me.extraData_6Field = value
            End Set
        End Property

        Public Property ExtraData_7() As String
            Get
                Return Me.extraData_7Field
            End Get
            Set
                Me.extraData_7Field = value
            End Set
        End Property

        Public Property ExtraData_8() As String
            Get
                Return Me.extraData_8Field
            End Get
            Set
                Me.extraData_8Field = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Check payment data sent to the service. Routing and account numbers are Strings, so leading
    ''' zeros survive. Nothing here checks their length or that they hold only digits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://inhouse.belmevik.com/")>  _
    Public Class CheckData

        ''' <summary>
        ''' CheckingAccountName, CheckingAccountFirstName and CheckingAccountLastName are set
        ''' separately. Nothing here builds the full name from the parts or splits it, so any of
        ''' them can be sent without the others.
        ''' </summary>
        Private checkingAccountNameField As String

        Private checkingAccountFirstNameField As String

        Private checkingAccountLastNameField As String

        ''' <summary>
        ''' Text such as "012345678" keeps its leading zero; as an Integer it would become 12345678.
        ''' </summary>
        Private routingNumberField As String

        ''' <summary>
        ''' Shares a name with CustomerAccount.AccountNumber but belongs to a separate type. It is
        ''' written inside the CheckData element, so the two never collide in the XML.
        ''' </summary>
        Private accountNumberField As String

        ''' <summary>
        ''' The four enum fields in this class follow the same rule: names go on the wire, and an
        ''' unknown name fails deserialization. A new instance holds value 0 in each of them and
        ''' sends that value unless one is set.
        ''' </summary>
        Private accountTypeField As AccountTypes

        ''' <summary>
        ''' AuthType is a plain Integer sent as its number, and this class does not limit its range.
        ''' </summary>
        Private authTypeField As Integer

        ''' <summary>
        ''' A String, so a check number like "0105" is sent with its leading zero.
        ''' </summary>
        Private checkNumberField As String

        Private checkTypeField As CheckTypes

        Private entryClassField As EntryClasses

        ''' <summary>
        ''' The four Billing fields are separate strings with no check that they form a complete
        ''' address. CardData has a parallel set with the same names.
        ''' </summary>
        Private billingAddressField As String

        Private billingCityField As String

        Private billingStateField As String

        Private billingZipField As String

        ''' <summary>
        ''' ChargeAmount is a Double, so 19.99 is held as the nearest binary fraction, not exactly,
        ''' and this type does no rounding to cents. When never set it is sent as 0, because a value
        ''' type always has a value.
        ''' </summary>
        Private chargeAmountField As Double

        ''' <summary>
        ''' Named EmailAddress here but Email in CustomerAccount. The element names differ, so a
        ''' value taken from an account has to be assigned across by hand.
        ''' </summary>
        Private emailAddressField As String

        Private commentsField As String

        Private salesRepField As String

        ''' <summary>
        ''' ReferenceNo and OrderID are free text. Nothing here checks that either is unique or
        ''' present.
        ''' </summary>
        Private referenceNoField As String

        Private orderIDField As String

        Private currentModeField As CurrentModes

        Public Property CheckingAccountName() As String
            Get
                Return Me.checkingAccountNameField
            End Get
            Set
                Me.checkingAccountNameField = value
            End Set
        End Property

        Public Property CheckingAccountFirstName() As String
            Get
                Return Me.checkingAccountFirstNameField
            End Get
            Set
                Me.checkingAccountFirstNameField = value
            End Set
        End Property

        Public Property CheckingAccountLastName() As String
            Get
                Return Me.checkingAccountLastNameField
            End Get
            Set
                Me.checkingAccountLastNameField = value
            End Set
        End Property

        Public Property RoutingNumber() As String
            Get
                Return Me.routingNumberField
            End Get
            Set
                Me.routingNumberField = value
            End Set
        End Property

        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property

        Public Property AccountType() As AccountTypes
            Get
                Return Me.accountTypeField
            End Get
            Set
                Me.accountTypeField = value
            End Set
        End Property

        Public Property AuthType() As Integer
            Get
                Return Me.authTypeField
            End Get
            Set
                Me.authTypeField = value
            End Set
        End Property

        Public Property CheckNumber() As String
            Get
                Return Me.checkNumberField
            End Get
            Set
                Me.checkNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' A number cast to CheckTypes that matches no member is stored without complaint, but the
        ''' serializer cannot write it by name, and building the request then fails.
        ''' </summary>
        Public Property CheckType() As CheckTypes
            Get
                Return Me.checkTypeField
            End Get
            Set
                Me.checkTypeField = value
            End Set
        End Property

        Public Property EntryClass() As EntryClasses
            Get
                Return Me.entryClassField
            End Get
            Set
                Me.entryClassField = value
            End Set
        End Property

        Public Property BillingAddress() As String
            Get
                Return Me.billingAddressField
            End Get
            Set
                Me.billingAddressField = value
            End Set
        End Property

        Public Property BillingCity() As String
            Get
                Return Me.billingCityField
            End Get
            Set
                Me.billingCityField = value
            End Set
        End Property

        Public Property BillingState() As String
            Get
                Return Me.billingStateField
            End Get
            Set
                Me.billingStateField = value
            End Set
        End Property

        Public Property BillingZip() As String
            Get
                Return Me.billingZipField
            End Get
            Set
                Me.billingZipField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes the shortest text that reads back to the same Double, so 19.99 goes
        ''' out as "19.99". A computed value such as 0.1 + 0.2 goes out as 0.30000000000000004.
        ''' </summary>
        Public Property ChargeAmount() As Double
            Get
                Return Me.chargeAmountField
            End Get
            Set
                Me.chargeAmountField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property Comments() As String
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property

        Public Property SalesRep() As String
            Get
                Return Me.salesRepField
            End Get
            Set
                Me.salesRepField = value
            End Set
        End Property

        Public Property ReferenceNo() As String
            Get
                Return Me.referenceNoField
            End Get
            Set
                Me.referenceNoField = value
            End Set
        End Property

        Public Property OrderID() As String
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
            End Set
        End Property

        Public Property CurrentMode() As CurrentModes
            Get
                Return Me.currentModeField
            End Get
            Set
                Me.currentModeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Card payment data sent to the service, under the same serialization rules as CheckData. See
    ''' CardNumber for how its Long type limits the values it can carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://inhouse.belmevik.com/")>  _
    Public Class CardData

        ''' <summary>
        ''' Named AccountNo, not AccountNumber as in CustomerAccount and CheckData, so its element
        ''' is AccountNo. Copying across classes means matching the two names by hand.
        ''' </summary>
        Private accountNoField As String

        ''' <summary>
        ''' A String like CustomerAccount.ProductKey, so a key can be assigned across without
        ''' conversion.
        ''' </summary>
        Private productKeyField As String

        ''' <summary>
        ''' The CardTypes enum, unlike the String CardType in CustomerAccount. An unset instance
        ''' sends the member whose value is 0, as for the CheckData enums.
        ''' </summary>
        Private cardTypeField As CardTypes

        ''' <summary>
        ''' CardHolderName and the CardHolderFirst/CardHolderLast pair are independent fields, and
        ''' none is derived from the others.
        ''' </summary>
        Private cardHolderNameField As String

        Private cardHolderFirstField As String

        Private cardHolderLastField As String

        Private billingAddressField As String

        Private billingCityField As String

        Private billingStateField As String

        Private billingZipField As String

        ''' <summary>
        ''' Held as a Long, unlike the String card numbers in CustomerAccount. The number travels as
        ''' plain digits, so any leading zeros are dropped, and spaces or dashes cannot be stored at
        ''' all. The largest value it can hold is 9,223,372,036,854,775,807, which has 19 digits. A
        ''' longer or larger number does not fit.
        ''' </summary>
        Private cardNumberField As Long

        ''' <summary>
        ''' The expiry date is a String, so this class enforces no format or range on it.
        ''' </summary>
        Private cardExpDateField As String

        ''' <summary>
        ''' Text, so a code such as "012" keeps its leading zero. CustomerAccount holds the same
        ''' kind of value in CardSecurityCode.
        ''' </summary>
        Private cardCVVCodeField As String

        ''' <summary>
        ''' Same as the check charge amount: a Double, with no rounding to cents, and 0 is sent when
        ''' unset.
        ''' </summary>
        Private chargeAmountField As Double

        Private emailAddressField As String

        Private commentsField As String

        Private salesRepField As String

        Private referenceNoField As String

        Private orderIDField As String

        Private currentModeField As CurrentModes

        Public Property AccountNo() As String
            Get
                Return Me.accountNoField
            End Get
            Set
                Me.accountNoField = value
            End Set
        End Property

        Public Property ProductKey() As String
            Get
                Return Me.productKeyField
            End Get
            Set
                Me.productKeyField = value
            End Set
        End Property

        Public Property CardType() As CardTypes
            Get
                Return Me.cardTypeField
            End Get
            Set
                Me.cardTypeField = value
            End Set
        End Property

        Public Property CardHolderName() As String
            Get
                Return Me.cardHolderNameField
            End Get
            Set
                Me.cardHolderNameField = value
            End Set
        End Property

        Public Property CardHolderFirst() As String
            Get
                Return Me.cardHolderFirstField
            End Get
            Set
                Me.cardHolderFirstField = value
            End Set
        End Property

        Public Property CardHolderLast() As String
            Get
                Return Me.cardHolderLastField
            End Get
            Set
                Me.cardHolderLastField = value
            End Set
        End Property

        Public Property BillingAddress() As String
            Get
                Return Me.billingAddressField
            End Get
            Set
                Me.billingAddressField = value
            End Set
        End Property

        Public Property BillingCity() As String
            Get
                Return Me.billingCityField
            End Get
            Set
                Me.billingCityField = value
            End Set
        End Property

        Public Property BillingState() As String
            Get
                Return Me.billingStateField
            End Get
            Set
                Me.billingStateField = value
            End Set
        End Property

        Public Property BillingZip() As String
            Get
                Return Me.billingZipField
            End Get
            Set
                Me.billingZipField = value
            End Set
        End Property

        ''' <summary>
        ''' A card number held as text needs its separators removed first: Long.Parse("1234 5678")
        ''' throws FormatException, while Long.Parse("12345678") gives 12345678. Any 20-digit string
        ''' throws OverflowException, since even 10000000000000000000 exceeds the Long maximum.
        ''' </summary>
        Public Property CardNumber() As Long
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property

        Public Property CardExpDate() As String
            Get
                Return Me.cardExpDateField
            End Get
            Set
                Me.cardExpDateField = value
            End Set
        End Property

        Public Property CardCVVCode() As String
            Get
                Return Me.cardCVVCodeField
            End Get
            Set
                Me.cardCVVCodeField = value
            End Set
        End Property

        Public Property ChargeAmount() As Double
            Get
                Return Me.chargeAmountField
            End Get
            Set
                Me.chargeAmountField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property Comments() As String
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property

        Public Property SalesRep() As String
            Get
                Return Me.salesRepField
            End Get
            Set
                Me.salesRepField = value
            End Set
        End Property

        Public Property ReferenceNo() As String
            Get
                Return Me.referenceNoField
            End Get
            Set
                Me.referenceNoField = value
            End Set
        End Property

        Public Property OrderID() As String
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Shares the CurrentModes enum with CheckData, so one value can be assigned to both
        ''' without conversion.
        ''' </summary>
        Public Property CurrentMode() As CurrentModes
            Get
                Return Me.currentModeField
            End Get
            Set
                Me.currentModeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four string keys used to look up an account. Each starts as Nothing and is left out of the
    ''' XML until it is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://inhouse.belmevik.com/")>  _
    Public Class AccountInfo

        ''' <summary>
        ''' Like the other ZIP strings here, text keeps leading zeros. The class sets no rule on
        ''' which of the four keys must be filled, and an instance with all four left Nothing
        ''' serializes as an empty AccountInfo element.
        ''' </summary>
        Private zipCodeField As String

        Private accountNumberField As String

        ''' <summary>
        ''' CustomerID and LocationID exist only here, not in CustomerAccount, so they cannot be
        ''' filled from an account object.
        ''' </summary>
        Private customerIDField As String

        Private locationIDField As String

        Public Property ZipCode() As String
            Get
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Same String type as CustomerAccount.AccountNumber, so an account's number can be
        ''' assigned here directly.
        ''' </summary>
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property

        Public Property CustomerID() As String
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property

        Public Property LocationID() As String
            Get
                Return Me.locationIDField
            End Get
            Set
                Me.locationIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of the asynchronous call this class is named after to its completed
    ''' handler. Error, Cancelled and UserState come from the AsyncCompletedEventArgs base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The values the call returned, boxed as objects; Result reads only slot 0. If the array
        ''' is Nothing or empty, Result throws NullReferenceException or IndexOutOfRangeException
        ''' once the error and cancel checks have passed.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can build these. The array is a reference type, so
        ''' the assignment stores the caller's array, not a copy.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps these three values read-only from here on. Only the results
            ' array is held by this class itself.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Computed on each read, with no caching. Every access runs the status check again and
        ''' returns whatever object slot 0 holds at that moment.
        ''' </summary>
        Public ReadOnly Property Result() As PF_Results
            Get
                ' This check must run before slot 0 is read. If the call failed it throws a
                ' TargetInvocationException wrapping Error, and if the call was cancelled it
                ' throws an InvalidOperationException. Callers therefore get the real cause rather
                ' than whatever the array holds. Completed handlers should test Error and
                ' Cancelled before they read Result.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 holds the service's return value. CType to a class does no conversion, so
                ' Nothing comes back as Nothing and an object of any other type throws
                ' InvalidCastException.
                Return CType(Me.results(0),PF_Results)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern and rules as ProcessPaymentCompletedEventArgs; Result is a PF_Results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PayFuseProcessCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As PF_Results
            Get
                ' A failed card call surfaces here as a TargetInvocationException whose
                ' InnerException is the same object the handler sees as Error. Unwrap
                ' InnerException to see the original failure.
                Me.RaiseExceptionIfNecessary
                ' When the service returned no PF_Results, this is Nothing. Test for Nothing
                ' before reading a member such as RequestStatus, or the handler throws
                ' NullReferenceException.
                Return CType(Me.results(0),PF_Results)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern and rules as ProcessPaymentCompletedEventArgs; Result is a PF_Results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PayFuseProcessCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As PF_Results
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same PF_Results instance held in slot 0. Changes a handler
                ' makes to its properties are therefore seen by later readers of this args object.
                Return CType(Me.results(0),PF_Results)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This wrapper and the four after it return a Boolean Result, under the same check-then-read
    ''' order as the payment wrappers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenewAnnualMaintenanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' The error and cancel checks run even for a Boolean result, so a failed call
                ' never shows up as False here. False appears only once those checks pass.
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType of an Object that is Nothing to Boolean gives False. A
                ' missing value in slot 0 therefore reads the same as a returned False rather than
                ' raising an error.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for the rental renewal call. Its Boolean Result is read under the same
    ''' check-then-convert order as RenewAnnualMaintenanceCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenewRentalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed Boolean in slot 0 is unboxed directly. A boxed String "True" or "False"
                ' would be parsed, and any other text throws InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Lease counterpart of the rental wrapper, with identical structure; only the class name
    ''' differs, so a handler typed for one cannot receive the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenewLeaseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Under the Visual Basic Object-to-Boolean rules, a boxed number in slot 0
                ' converts to True unless it is 0, and a boxed Boolean is returned unchanged.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' CheckGuard renewal wrapper, whose Boolean comes from slot 0 exactly as in the other renewal
    ''' wrappers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenewCheckGuardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                ' For a cancelled call this throws InvalidOperationException, so code that cancels
                ' the request must not read Result unconditionally in its handler.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Wrapper for the retention call, and the last of the five Boolean-result classes in this
    ''' group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddCheckGuardRetentionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' With Option Strict On this CType from Object still compiles, because it is an
                ' explicit conversion checked only at run time.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This wrapper and the next return a Double price, under the same check-then-read order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorRentalPriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                ' The status check comes first, so a failed price lookup throws here rather than
                ' returning 0 as a price.
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType of an Object that is Nothing to Double gives 0. A missing
                ' value here cannot be told apart from a returned price of 0.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Price wrapper for the lease call, built the same way as the rental price wrapper above it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMelvaLorAVXLeasePriceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The value is whatever the service returned, unboxed from slot 0 with no rounding applied
        ''' here.
        ''' </summary>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Same conversion rule as the rental price: Nothing in slot 0 reads as 0.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

End Namespace
