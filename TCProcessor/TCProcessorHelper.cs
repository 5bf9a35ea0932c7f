/*
 * Builds XML requests for a check and payment service from values set on one TCProcessorHelper
 * instance, posts them over HTTP and turns the XML reply into a Results value. Callers set the
 * login, URL, tender type, amount, customer data and check details through the properties. They
 * then call SendTransactions, which picks a Process method by tender type, or SendTransactionsXML,
 * which loads scanned check images and returns the outcome as DataSet XML. Each Process method
 * writes its request to the file at FilePath and, when asked, hands a reader on that file to
 * PostXML. PostXML sends the text, lets ReceiveResults store and parse the reply, and then deletes
 * the request file. All state lives in instance fields, so two requests sent from one instance at
 * once would share the same fields and file.
 */
using System;
using System.IO;
using System.Text;
using System.Net;
using System.Xml;
using System.Data;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Drawing;
using System.Drawing.Imaging;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace TCProcessor
{
	/// <summary>
	/// The fixed Guid and AutoDual class interface expose this class to COM with a stable class id
	/// and a dual interface generated from its public members, so adding, removing or reordering
	/// public members changes the interface COM clients bind to.
	/// </summary>
	[GuidAttribute("7C97BBEB-96AD-49e7-AAE9-D47E80BB85A7"), ClassInterfaceAttribute(ClassInterfaceType.AutoDual)]
	public class TCProcessorHelper
	{
		public enum StatusTypes : int
		{
			Pending = 0,
			Hold = 1,
			Submitted = 2,
			Void = 3,
			Deleted = 4,
			Returned = 5,
			LateReturn = 6,
			Auth = 7,
			Failed = 8
		}

		/// <summary>
		/// SendTransactions picks the Process method from this value, and ProcessCheck21 writes its
		/// lowercased name as the Tender type, so Check21 becomes "check21". The constructor's -1
		/// stands for no tender chosen.
		/// </summary>
		public enum TenderTypes : int
		{
			Check = 0,
			CreditCard = 1,
			DebitCard = 2,
			CheckGuard = 3,
			OFAC = 4,
			ABA = 5,
			SaveCompany = 6,
            CheckUpdate = 7,
			Check21 = 8
		}
		public enum VerificationTypes : int
		{
			No = 0,
			Yes = 1
		}
		public enum AuthorizationTypes : int
		{
			Live = 0,
			Batch = 1
		}
		public enum PaymentTypes : int
		{
			Debit = 0,
			Credit = 1
		}
		public enum AccountTypes : int
		{
			Checking = 0,
			Savings = 1
		}
		/// <summary>
		/// ProcessCheck21 writes the chosen name unchanged in the SECCode element, for example
		/// "C21", and adds the raw MICR line only for C21.
		/// </summary>
		public enum SECCodes : int
		{
			ARC = 0,
			ECC = 1,
			PPD = 2,
			TEL = 3,
			CCD = 4,
			POP = 5,
			RCK = 6,
			WEB = 7,
			C21 = 8
		}
		public enum CardTypes : int
		{
			Visa = 0,
			MasterCard = 1,
			AmericanExpress = 2,
			Discover = 3,
			CarteBlanche = 4,
			JAL = 5,
			JCB = 6,
			ENRT = 7
		}
		/// <summary>
		/// ProcessCheck21 sends the lowercased name, such as "void", while the other Process
		/// methods send the integer, so Status goes as "2". ReceiveResults also reads this property
		/// to decide how to parse the reply.
		/// </summary>
		public enum RequestCommands : int
		{
			Payment = 0,
			Void = 1,
			Status = 2,
			Detail = 3
		}
		/// <summary>
		/// ProcessFailed has the same value as Failed, so the two compare equal and cannot both be
		/// case labels in one switch. Because Success is 0, a newly created Results already reads
		/// as Success.
		/// </summary>
		public enum StatusCodes : int
		{
			Success = 0,
			Failed = 1,
			ProcessFailed = Failed,
			Warning = 2,
			Error = 4
		}

		/// <summary>
		/// Check is a struct, so CheckDetails returns a copy. To change a field, read CheckDetails
		/// into a local, change the local and assign it back, because assigning a member through
		/// the property does not compile.
		/// </summary>
		public struct Check
		{
			public string RoutingNumber;
			public string AccountNumber;
			public string CheckNumber;
			public AccountTypes AccountType;
			public VerificationTypes Verification;
			public SECCodes SECCode;
			public AuthorizationTypes Authorization;
			public string RawMICR;
			public string TransactionID;
			/// <summary>
			/// The byte arrays hold the TIFF encoding of the matching Image. The Process methods
			/// use them only to test whether an image is present, and they encode the bytes they
			/// send again from the Image.
			/// </summary>
			public Image binPicture;
			public Image binPicture2;
			public byte[] binPicArray;
			public byte[] binPicArray2;
			/// <summary>
			/// The image is encoded before either field is set, so a failed encoding is thrown to
			/// the caller and leaves both fields unchanged. Setting null also changes nothing and
			/// keeps any earlier image.
			/// </summary>
			public Image CheckImageS1
			{
				get { return binPicture; }
				set
				{
					try
					{
						if (!(value == null))
						{
							MemoryStream objMemoryStream = new MemoryStream();
							value.Save(objMemoryStream, ImageFormat.Tiff);
							binPicArray = objMemoryStream.ToArray();
							binPicture = value;
							objMemoryStream.Flush();
							objMemoryStream.Close();
						}
					}
					catch (Exception ex)
					{
						throw ex;
					}
				}
			}
			/// <summary>
			/// Works the same way as CheckImageS1, for the back of the check.
			/// </summary>
			public Image CheckImageS2
			{
				get { return binPicture2; }
				set
				{
					try
					{
						if (!(value == null))
						{
							MemoryStream objMemoryStream = new MemoryStream();
							value.Save(objMemoryStream, ImageFormat.Tiff);
							binPicArray2 = objMemoryStream.ToArray();
							binPicture2 = value;
							objMemoryStream.Flush();
							objMemoryStream.Close();
						}
					}
					catch (Exception ex)
					{
						throw ex;
					}
				}
			}
		}

		public struct CreditCard
		{
			public CardTypes CardType;
			public string strCardNumber;
			public string ExpireDate;
			public SECCodes SECCode;
		}

		/// <summary>
		/// ReceiveResults fills this from the reply: ID comes from the Response id attribute, and
		/// TransactionID from the value attribute of its first child. Only PostXML sets ErrorCode,
		/// to -1 on a failed post.
		/// </summary>
		public struct Results
		{
			public string ID;
			public StatusCodes Status;
			public int ErrorCode;
			public string ErrorMessage;
			public string TransactionID;
			public string TransactionStatus;
		}

		private string strUserName;
		public string UserName
		{
			get { return strUserName; }
			set { strUserName = value; }
		}

		private string strPassword;
		public string Password
		{
			get { return strPassword; }
			set { strPassword = value; }
		}

		private string strURL;
		public string URL
		{
			get { return strURL; }
			set { strURL = value; }
		}

		/// <summary>
		/// These enum properties keep plain ints so the constructor can store -1, a value outside
		/// the enum meaning none chosen. Reading such a property yields an enum that holds -1.
		/// </summary>
		private int eRequestCommand;
		public RequestCommands RequestCommand
		{
			get { return (RequestCommands) eRequestCommand; }
			set { eRequestCommand = (int) value; }
		}

		private int ePaymentType;
		public PaymentTypes PaymentType
		{
			get { return (PaymentTypes) ePaymentType; }
			set { ePaymentType = (int) value; }
		}

		private int eTenderType;
		public TenderTypes TenderType
		{
			get { return (TenderTypes) eTenderType; }
			set { eTenderType = (int) value; }
		}

		private int eStatusCode;
		public StatusCodes StatusCode
		{
			get { return (StatusCodes) eStatusCode; }
			set { eStatusCode = (int) value; }
		}

		private double dblAmount;
		public double Amount
		{
			get { return dblAmount; }
			set { dblAmount = value; }
		}

		private string strCustomerName;
		public string CustomerName
		{
			get { return strCustomerName; }
			set { strCustomerName = value; }
		}
        private string strCustomerFirst;
        public string CustomerFirst
        {
            get { return strCustomerFirst; }
            set { strCustomerFirst = value; }
        }

        private string strCustomerLast;
        public string CustomerLast
        {
            get { return strCustomerLast; }
            set { strCustomerLast = value; }
        }

        private string strCustomerIDType;
        public string CustomerIDType
        {
            get { return strCustomerIDType; }
            set { strCustomerIDType = value; }
        }

        private string strCustomerIDNo;
        public string CustomerIDNo
        {
            get { return strCustomerIDNo; }
            set { strCustomerIDNo = value; }
        }
        private int eStatus;

		private string strTransactionID;
		public string TransactionID
		{
			get { return strTransactionID; }
			set { strTransactionID = value; }
		}

		/// <summary>
		/// With no path set, the getter creates a new empty temporary file and keeps its name for
		/// the Process methods to write over. PostXML deletes that file but the name stays, so the
		/// next request recreates the same file.
		/// </summary>
		private string strFilePath;
		public string FilePath
		{
			get
			{
				if (string.IsNullOrEmpty(strFilePath))
					strFilePath = System.IO.Path.GetTempFileName();
				return strFilePath;
			}
			set { strFilePath = value; }
		}

		private Check sCheck;
		public Check CheckDetails
		{
			get { return sCheck; }
			set { sCheck = value; }
		}
		private CreditCard sCreditCard;
		public CreditCard CreditCardDetails
		{
			get { return sCreditCard; }
			set { sCreditCard = value; }
		}

		private string strAddress;
		public string Address
		{
			get { return strAddress; }
			set { strAddress = value; }
		}
		private string strAddress2;
		public string Address2
		{
			get { return strAddress2; }
			set { strAddress2 = value; }
		}
		private string strCity;
		public string City
		{
			get { return strCity; }
			set { strCity = value; }
		}
		private string strState;
		public string State
		{
			get { return strState; }
			set { strState = value; }
		}
		private string strZip;
		public string Zip
		{
			get { return strZip; }
			set { strZip = value; }
		}
		private string strPhone;
		public string Phone
		{
			get { return strPhone; }
			set { strPhone = value; }
		}
		private string strFax;
		public string Fax
		{
			get { return strFax; }
			set { strFax = value; }
		}
		/// <summary>
		/// Only ProcessCheckGuard sends this, as its "status" attribute in decimal.
		/// </summary>
		private int intCurrentStatus;
		public int CurrentStatus
		{
			get { return intCurrentStatus; }
			set { intCurrentStatus = value; }
		}
		private string strStoreID;
		/// <summary>
		/// ApplicationVersion reads strAppVersion, which is declared below it. Only
		/// ProcessCheckUpdate sends it, as "appversion".
		/// </summary>
		public string ApplicationVersion
		{
			get { return strAppVersion; }
			set { strAppVersion = value; }
		}
		private string strAppVersion;
		public string StoreID
		{
			get { return strStoreID; }
			set { strStoreID = value; }
		}
        private string strCheckID;
        public string CheckID
        {
            get { return strCheckID; }
            set { strCheckID = value; }
        }
		private string strCompanyName;
		public string CompanyName
		{
			get { return strCompanyName; }
			set { strCompanyName = value; }
		}
        private string strBankName;
        public string BankName
        {
            get { return strBankName; }
            set { strBankName = value; }
        }
		/// <summary>
		/// Only ProcessCheckGuard sends CheckDate and DateEntered; left at their default they go
		/// out as "01/01/0001 00:00:00" under the invariant culture.
		/// </summary>
		private DateTime dtCheckDate;
		public DateTime CheckDate
		{
			get { return dtCheckDate; }
			set { dtCheckDate = value; }
		}
		private DateTime dtDateEntered;
		public DateTime DateEntered
		{
			get { return dtDateEntered; }
        set { dtDateEntered = value; }
		}
		private string strNote;
		public string Note
		{
			get { return strNote; }
			set { strNote = value; }
		}

		/// <summary>
		/// Strings start empty rather than null, so properties on which a Process method calls
		/// ToString, such as CustomerFirst in ProcessCheck, work without being set. The Check
		/// fields are not set here: routing, account, check number and MICR stay null until
		/// CheckDetails or SendTransactionsXML fills them.
		/// </summary>
		public TCProcessorHelper()
		{
			strUserName = "";
			strPassword = "";
			strURL = "";
			eRequestCommand = 0;
			// With -1, ProcessCheck21 writes no Payment or Tender element, and SendTransactions
			// sends the Check21 request.
			ePaymentType = -1;
			eTenderType = -1;
			eStatusCode = 0;
			dblAmount = 0d;
			strCustomerName = "";
			eStatus = 0;
			strTransactionID = "";
			strFilePath = "";
			strAddress = "";
			strAddress2 = "";
			strCity = "";
			strState = "";
			strZip = "";
			strPhone = "";
			strFax = "";
			strCustomerFirst = "";
			strCustomerLast = "";
			strCustomerIDNo = "";
			strCustomerIDType = "";
			intCurrentStatus = 0;
			strStoreID = "";
			strAppVersion = "";
			strCheckID = "";
			strCompanyName = "";
			strBankName = "";
			dtCheckDate = default(DateTime);
			dtDateEntered = default(DateTime);
			strNote = "";
		}

		/// <summary>
		/// Used by callers that pass check images as COM picture objects. It resets the check
		/// details, fills them from the arguments and writes a Check21-style request without
		/// posting it, then posts that file and returns the outcome as one row of DataSet XML. Card
		/// tenders return null before anything is written.
		/// </summary>
		public string SendTransactionsXML(string RawMICR, string AccountNumber, AccountTypes AccountType, string RoutingNumber, SECCodes SECCode, string CheckNumber, VerificationTypes Verification, object CheckSide1, object CheckSide2)
		{

			// A new Check drops the routing, images and other details of an earlier call, so only
			// this call's arguments are sent.
			sCheck = new Check();
			// The request goes to this fixed path on drive C instead of FilePath's temporary file,
			// and PostXML deletes it after posting.
			strFilePath = @"c:\check21.xml";

			try
			{
				// Each VB6 picture object is turned into a System.Drawing Image and stored through
				// CheckImageS1 or CheckImageS2. If a conversion fails, a message box shows the
				// error and the call goes on with any image set before the failure.
				CheckSide1 = Microsoft.VisualBasic.Compatibility.VB6.Support.IPictureDispToImage(RuntimeHelpers.GetObjectValue(CheckSide1));
				CheckSide2 = Microsoft.VisualBasic.Compatibility.VB6.Support.IPictureDispToImage(RuntimeHelpers.GetObjectValue(CheckSide2));
				sCheck.CheckImageS1 = (Image) CheckSide1;
				sCheck.CheckImageS2 = (Image) CheckSide2;
			}
			catch (Exception sendTransactionsXMLException)
			{
				Interaction.MsgBox(sendTransactionsXMLException.ToString());
			}

			sCheck.AccountNumber = AccountNumber;
			sCheck.AccountType = AccountType;
			sCheck.RoutingNumber = RoutingNumber;
			sCheck.SECCode = SECCode;
			sCheck.CheckNumber = CheckNumber;
			sCheck.RawMICR = RawMICR;
			sCheck.Verification = Verification;

			Results Response = new Results();
			// Every tender other than the card tenders, including the unset -1, builds the Check21
			// request without posting it. That Results reads Success unless building the file
			// failed.
			switch (eTenderType)
			{
				case (int) TenderTypes.CreditCard:
				case (int) TenderTypes.DebitCard:
					return null;
				default:
					Response = ProcessCheck21(false);
					break;
			}

			try
			{
				System.Data.DataColumn col;

				// The file built above is posted here only when it was built without error, and
				// then the Results from ProcessCheck21 is replaced by the reply.
				if (Response.Status == StatusCodes.Success)
				{
					System.IO.StreamReader sr = new System.IO.StreamReader(strFilePath);
					Response = PostXML(sr);
					sr.Close();
				}

				// The reply becomes a table with one row so it can be returned as text; GetXml
				// wraps it in the default names NewDataSet and Table1.
				DataSet ds = new DataSet();

				ds.Tables.Add();
				col = new DataColumn();

				col.ColumnName = "TransactionID";
				ds.Tables[0].Columns.Add(col);
				col = new DataColumn();
				col.ColumnName = "ID";
				ds.Tables[0].Columns.Add(col);
				col = new DataColumn();
				col.ColumnName = "TransactionStatus";
				ds.Tables[0].Columns.Add(col);
				col = new DataColumn();
				col.ColumnName = "Status";
				ds.Tables[0].Columns.Add(col);
				col = new DataColumn();
				col.ColumnName = "ErrorMessage";
				ds.Tables[0].Columns.Add(col);

				// The array must follow the order in which the columns were added above.
				ds.Tables[0].Rows.Add(new object[]{Response.TransactionID, Response.ID, Response.TransactionStatus, Response.Status, Response.ErrorMessage});

				string xmlData = ds.GetXml();
				ds.Dispose();

				return xmlData;
			}
			catch (Exception sendTransactionsXMLException)
			{
				// The error is shown to the user, then raised to the caller as VB error -103
				// through the VB Err object.
				Interaction.MsgBox(sendTransactionsXMLException.ToString());
				Information.Err().Raise(-103, Information.Err().Source, Information.Err().Description);
				return "";
			}
		}

		/// <summary>
		/// Routes to one Process method by tender type, with posting on, and returns its Results.
		/// </summary>
		public Results SendTransactions()
		{
			try
			{
				// Card tenders return an empty Results with status Success without contacting the
				// service, and an unset tender (-1) falls through to the Check21 request.
				// CheckUpdate is sent to ProcessCheckUpdate.
				switch (eTenderType)
				{
					case (int) TenderTypes.SaveCompany:
						return ProcessSaveCompany(true);
					case (int) TenderTypes.CheckUpdate:
						return ProcessCheckUpdate(true);
					case (int) TenderTypes.ABA:
						return ProcessABA(true);
					case (int) TenderTypes.OFAC:
						return ProcessOFAC(true);
					case (int) TenderTypes.CheckGuard:
						return ProcessCheckGuard(true);
					case (int) TenderTypes.Check:
						return ProcessCheck(true);
					case (int) TenderTypes.Check21:
						return ProcessCheck21(true);
					case (int) TenderTypes.CreditCard:
					case (int) TenderTypes.DebitCard:
						return new Results();
				}

				return ProcessCheck21(true);
			}
			catch (Exception sendTransactionsException)
			{
				// The Process methods turn their own errors into Results, so only errors that
				// escape them are thrown again here.
				throw sendTransactionsException;
			}
		}

		/// <summary>
		/// Sends the company record: store id, routing and account from the check details, plus the
		/// address and phone fields. If routing or account is null, ToString throws and the method
		/// returns Failed. Each file-writing Process method works the same way: it writes FilePath,
		/// reopens it, and either posts it or closes it and returns a Results that reads Success.
		/// </summary>
		public Results ProcessSaveCompany(bool RunXMLPost)
		{
			Results result = new Results();

			try
			{
				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				// CloseOutput lets the writer close the file it opened, so the file can be
				// reopened for reading after writer.Close.
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");
					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					// The command goes as its integer, so Payment is sent as "0".
					writer.WriteAttributeString("command", Conversions.ToString((int) RequestCommand));
					writer.WriteEndElement();
					writer.WriteStartElement("CheckDetails");
					writer.WriteAttributeString("storeid", strStoreID);
					writer.WriteAttributeString("routing", sCheck.RoutingNumber.ToString());
					writer.WriteAttributeString("account", sCheck.AccountNumber.ToString());
					writer.WriteAttributeString("company", strCompanyName);
					writer.WriteAttributeString("add1", strAddress);
					writer.WriteAttributeString("add2", strAddress2);
					writer.WriteAttributeString("city", strCity);
					writer.WriteAttributeString("state", strState);
					writer.WriteAttributeString("zip", strZip);
					writer.WriteAttributeString("phone", strPhone);
					writer.WriteAttributeString("fax", strFax);
					writer.WriteEndElement();
					writer.WriteEndDocument();
					writer.Close();

					// This reader is passed to PostXML, which closes it; when RunXMLPost is false it
					// is closed here.
					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						// Returning inside the using block still disposes the writer, which is
						// already closed.
						return PostXML(sr);
					}
					sr.Close();
				}
			}
			catch (Exception sendTransactionXMLException)
			{
				// Any exception while the file is written or reopened ends here. Its details are
				// dropped and only the fixed message is returned.
				result.Status = StatusCodes.Failed;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// Sends only the store id and application version with the login. It reads no check
		/// details, so it works before CheckDetails is set.
		/// </summary>
		public Results ProcessCheckUpdate(bool RunXMLPost)
		{
			Results result = new Results();

			try
			{
				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");
					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					writer.WriteAttributeString("command", Conversions.ToString((int) RequestCommand));
					writer.WriteEndElement();
					writer.WriteStartElement("CheckDetails");
					writer.WriteAttributeString("storeid", strStoreID);
					writer.WriteAttributeString("appversion", strAppVersion);
					writer.WriteEndElement();
					writer.WriteEndDocument();
					writer.Close();

					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						return PostXML(sr);
					}
					sr.Close();
				}
			}
			catch (Exception sendTransactionXMLException)
			{
				result.Status = StatusCodes.Failed;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// Sends the store id with routing and account; both must be non-null, or the method
		/// returns Failed.
		/// </summary>
		public Results ProcessABA(bool RunXMLPost)
		{
			Results result = new Results();
			try
			{

				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");
					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					writer.WriteAttributeString("command", Conversions.ToString((int) RequestCommand));
					writer.WriteEndElement();
					writer.WriteStartElement("CheckDetails");
					writer.WriteAttributeString("storeid", strStoreID);
					writer.WriteAttributeString("routing", sCheck.RoutingNumber.ToString());
					writer.WriteAttributeString("account", sCheck.AccountNumber.ToString());
					writer.WriteEndElement();
					writer.WriteEndDocument();
					writer.Close();

					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						return PostXML(sr);
					}
					sr.Close();
				}

			}
			catch (Exception sendTransactionXMLException)
			{
				result.Status = StatusCodes.Failed;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// OFAC requests are written and posted exactly like CheckGuard requests, with the same
		/// element and attribute names.
		/// </summary>
		public Results ProcessOFAC(bool RunXMLPost)
		{

			return ProcessCheckGuard(RunXMLPost);
		}

		/// <summary>
		/// Sends the full customer and check record. When present, the front and back images follow
		/// as CheckImage siblings of CheckDetails. Routing, account, check number and raw MICR must
		/// be non-null for their ToString calls.
		/// </summary>
		public Results ProcessCheckGuard(bool RunXMLPost)
		{
			Results result = new Results();

			try
			{

				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");
					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					writer.WriteAttributeString("command", Conversions.ToString((int) RequestCommand));
					writer.WriteEndElement();
					writer.WriteStartElement("CheckDetails");
					writer.WriteAttributeString("storeid", strStoreID);
					writer.WriteAttributeString("idtype", strCustomerIDType);
					writer.WriteAttributeString("idno", strCustomerIDNo);
					writer.WriteAttributeString("first", strCustomerFirst);
					writer.WriteAttributeString("last", strCustomerLast);
					writer.WriteAttributeString("address", strAddress);
					writer.WriteAttributeString("city", strCity);
					writer.WriteAttributeString("state", strState);
					writer.WriteAttributeString("zip", strZip);
					writer.WriteAttributeString("company", strCompanyName);
					writer.WriteAttributeString("bankname", strBankName);
					writer.WriteAttributeString("routing", sCheck.RoutingNumber.ToString());
					writer.WriteAttributeString("account", sCheck.AccountNumber.ToString());
					writer.WriteAttributeString("checkno", sCheck.CheckNumber.ToString());
					// Amount and dates are written with the invariant culture, so their text does
					// not depend on the machine's culture settings.
					writer.WriteAttributeString("amount", Conversions.ToString(dblAmount, NumberFormatInfo.InvariantInfo));
					writer.WriteAttributeString("micr", sCheck.RawMICR.ToString());
					writer.WriteAttributeString("status", Conversions.ToString(intCurrentStatus));
					writer.WriteAttributeString("checkdate", dtCheckDate.ToString(DateTimeFormatInfo.InvariantInfo));
					writer.WriteAttributeString("enterdate", dtDateEntered.ToString(DateTimeFormatInfo.InvariantInfo));
					writer.WriteAttributeString("note", strNote);
					writer.WriteAttributeString("checkid", strCheckID);

					writer.WriteEndElement();

					// An image is written only when its cached bytes exist and are non-empty.
					// WriteBase64 takes its length from a second encoding of the same Image.
					if (!(sCheck.binPicArray == null))
					{
						if (sCheck.binPicArray.Length > 0)
						{
							writer.WriteStartElement("CheckImage");
							writer.WriteAttributeString("filetype", "tif");
							writer.WriteAttributeString("side", "front");
							writer.WriteBase64(ConvertPictureToTIFF(sCheck.CheckImageS1), 0, ConvertPictureToTIFF(sCheck.binPicture).Length);
							writer.WriteEndElement();
						}
					}
					if (!(sCheck.binPicArray2 == null))
					{
						if (sCheck.binPicArray2.Length > 0)
						{
							writer.WriteStartElement("CheckImage");
							writer.WriteAttributeString("filetype", "tif");
							writer.WriteAttributeString("side", "back");
							writer.WriteBase64(ConvertPictureToTIFF(sCheck.CheckImageS2), 0, ConvertPictureToTIFF(sCheck.binPicture2).Length);
							writer.WriteEndElement();
						}
					}

					// This closes TransactionRequest, because CheckDetails was closed before the
					// images.
					writer.WriteEndElement();
					writer.WriteEndDocument();
					writer.Close();

					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						return PostXML(sr);
					}
					sr.Close();
				}
			}
			catch (Exception sendTransactionXMLException)
			{
				result.Status = StatusCodes.Failed;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// Sends a Details element with store id, check data, amount and the customer's first and
		/// last names. A preparation error here returns Status Error rather than Failed.
		/// </summary>
		public Results ProcessCheck(bool RunXMLPost)
		{
			Results result = new Results();

			try
			{

				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");

					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					writer.WriteAttributeString("command", Conversions.ToString((int) RequestCommand));
					writer.WriteEndElement();

					writer.WriteStartElement("Details");
					writer.WriteAttributeString("storeid", strStoreID);
					writer.WriteAttributeString("routing", sCheck.RoutingNumber.ToString());
					writer.WriteAttributeString("account", sCheck.AccountNumber.ToString());
					writer.WriteAttributeString("checkno", sCheck.CheckNumber.ToString());
					// The default invariant format writes 25.5 as "25.5", not in ProcessCheck21's
					// fixed two-decimal form.
					writer.WriteAttributeString("amount", dblAmount.ToString(NumberFormatInfo.InvariantInfo));
					writer.WriteAttributeString("first", CustomerFirst.ToString());
					writer.WriteAttributeString("last", CustomerLast.ToString());
					writer.WriteEndElement();

					writer.WriteEndDocument();
					writer.Close();

					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						return PostXML(sr);
					}
					sr.Close();
				}
			}
			catch (Exception sendTransactionXMLException)
			{
				result.Status = StatusCodes.Error;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// Builds a request from a login without a command, a Request element, and Payment, Tender,
		/// CheckDetails, AccountHolder, SECCode and CheckImage elements chosen by the current
		/// settings. Payment and Tender stay open, so what follows nests inside them. With Debit
		/// and Check21 set, CheckDetails sits in Request &gt; Payment &gt; Tender.
		/// </summary>
		public Results ProcessCheck21(bool RunXMLPost)
		{
			Results result = new Results();

			try
			{

				XmlWriterSettings settings = new XmlWriterSettings();

				settings.CheckCharacters = true;
				settings.CloseOutput = true;

				using (XmlWriter writer = XmlWriter.Create(FilePath, settings))
				{
					writer.WriteStartDocument(true);
					writer.WriteStartElement("TransactionRequest");

					writer.WriteStartElement("Authentication");
					writer.WriteAttributeString("username", strUserName);
					writer.WriteAttributeString("password", strPassword);
					writer.WriteEndElement();

					writer.WriteStartElement("Request");
					writer.WriteAttributeString("id", strTransactionID);
					// Enum.GetName returns null for a value outside the enum; ToLower then throws
					// and the method returns Failed.
					writer.WriteAttributeString("command", Enum.GetName(typeof (RequestCommands), RequestCommand).ToLower());

					// The non-short-circuit | evaluates all three tests and is true for any
					// command but Payment. These commands send strTransactionID, also the Request
					// id, to name the earlier transaction.
					if (RequestCommand == RequestCommands.Status | RequestCommand == RequestCommands.Void | RequestCommand == RequestCommands.Detail)
					{
						writer.WriteStartElement("TransactionID");
						writer.WriteAttributeString("value", strTransactionID);
						writer.WriteEndElement();
					}

					if (PaymentType == PaymentTypes.Debit)
					{
						writer.WriteStartElement("Payment");
						writer.WriteAttributeString("type", Enum.GetName(typeof (PaymentTypes), PaymentType).ToLower());
						// "######0.00" gives at least one integer digit and exactly two decimals
						// under the invariant culture, so 1234.5 becomes "1234.50" and 0 becomes
						// "0.00".
						writer.WriteAttributeString("amount", dblAmount.ToString("######0.00", NumberFormatInfo.InvariantInfo));
					}

					if (eTenderType != -1)
					{
						writer.WriteStartElement("Tender");
						writer.WriteAttributeString("type", Enum.GetName(typeof (TenderTypes), TenderType).ToLower());
						writer.WriteAttributeString("amount", dblAmount.ToString("######0.00", NumberFormatInfo.InvariantInfo));
					}

					// Check details and SECCode go out only for the Check21 tender; other tenders
					// send no routing or account here.
					if (TenderType == TenderTypes.Check21)
					{
						writer.WriteStartElement("CheckDetails");
						writer.WriteAttributeString("routing", sCheck.RoutingNumber.ToString());
						writer.WriteAttributeString("account", sCheck.AccountNumber.ToString());
						writer.WriteAttributeString("check", sCheck.CheckNumber.ToString());
						writer.WriteAttributeString("type", Enum.GetName(typeof (AccountTypes), sCheck.AccountType).ToLower());
						writer.WriteAttributeString("verification", Enum.GetName(typeof (VerificationTypes), sCheck.Verification).ToLower());
						// The case-sensitive compare with "c21" is true only for SECCodes.C21, and
						// RawMICR must then be non-null.
						if (String.Compare(Enum.GetName(typeof (SECCodes), sCheck.SECCode).ToLower(), "c21", false) == 0)
							writer.WriteAttributeString("raw_micr", sCheck.RawMICR.ToString());
						writer.WriteEndElement();
					}

					if (!string.IsNullOrEmpty(strCustomerName))
					{
						writer.WriteStartElement("AccountHolder");
						writer.WriteAttributeString("name", strCustomerName);
						writer.WriteEndElement();
					}

					if (TenderType == TenderTypes.Check21)
					{
						writer.WriteStartElement("SECCode");
						writer.WriteAttributeString("value", Enum.GetName(typeof (SECCodes), sCheck.SECCode));
						writer.WriteEndElement();
					}

					if (!(sCheck.binPicArray == null))
					{
						if (sCheck.binPicArray.Length > 0)
						{
							writer.WriteStartElement("CheckImage");
							writer.WriteAttributeString("filetype", "tif");
							writer.WriteAttributeString("side", "front");
							writer.WriteBase64(ConvertPictureToTIFF(sCheck.CheckImageS1), 0, ConvertPictureToTIFF(sCheck.binPicture).Length);
							writer.WriteEndElement();
						}
					}
					if (!(sCheck.binPicArray2 == null))
					{
						if (sCheck.binPicArray2.Length > 0)
						{
							writer.WriteStartElement("CheckImage");
							writer.WriteAttributeString("filetype", "tif");
							writer.WriteAttributeString("side", "back");
							writer.WriteBase64(ConvertPictureToTIFF(sCheck.CheckImageS2), 0, ConvertPictureToTIFF(sCheck.binPicture2).Length);
							writer.WriteEndElement();
						}
					}
					// This closes Payment, which is opened only for Debit. The two
					// closes after this one end Request and TransactionRequest.
					if (PaymentType == PaymentTypes.Debit)
						writer.WriteEndElement();
					// WriteEndElement always closes the innermost open element. These two guarded
					// closes must therefore match, in number, the Payment and Tender elements
					// opened above; otherwise each later close ends a different element.
					if (eTenderType != -1)
						writer.WriteEndElement();
					writer.WriteEndElement();
					writer.WriteEndElement();
					writer.WriteEndDocument();
					writer.Close();

					StreamReader sr = new StreamReader(FilePath);

					if (RunXMLPost == true)
					{
						return PostXML(sr);
					}
					sr.Close();
				}
			}
			catch (Exception sendTransactionXMLException)
			{
				result.Status = StatusCodes.Failed;
				result.ErrorMessage = "Error Preparing Data for Verification";
				return result;
			}

			return result;
		}

		/// <summary>
		/// The image is saved as TIFF, matching the "tif" filetype attribute.
		/// </summary>
		private Byte[] ConvertPictureToTIFF(Image Picture)
		{
			try
			{
				// Each call makes a new in-memory TIFF. A null Picture throws, and the exception
				// is passed on to the caller.
				MemoryStream sm = new MemoryStream();
				Picture.Save(sm, ImageFormat.Tiff);
				return sm.ToArray();
			}
			catch (Exception ex)
			{
				throw ex;
			}
		}

		/// <summary>
		/// Saves the reply stream, then parses the saved copy. The result starts as Failed with
		/// TransactionStatus "Unknown", and the Response status attribute, or on success its first
		/// child's attributes, moves it to Success, Warning or Error. Any exception, malformed XML
		/// included, comes back as Status Error with the exception text instead of being thrown.
		/// </summary>
		public Results ReceiveResults(Stream ResultData)
		{
			Results result = new Results();

			try
			{
				if (string.IsNullOrEmpty(strFilePath))
					strFilePath = System.Environment.CurrentDirectory;

				// Results.xml goes in the request file's folder and is overwritten by each reply.
				string filePath = Path.GetDirectoryName(strFilePath);
				filePath = Path.Combine(filePath, "Results.xml");
				System.IO.StreamWriter sw = null;

				// CreateText is retried every millisecond for up to a second while Results.xml is
				// locked; after that its error is returned like any other file error.
				DateTime giveUp = DateTime.Now.AddSeconds(1);
				while (true)
				{
					try
					{
						sw = System.IO.File.CreateText(filePath);
						break;
					}
					catch (Exception e)
					{
						if (DateTime.Now > giveUp)
							throw;
						System.Threading.Thread.Sleep(1);
					}
				}

				StreamReader sr = new StreamReader(ResultData);

				string sData = sr.ReadToEnd();
				sw.Write(sData);
				sw.Close();
				sr.Close();

				string historyFilePath = Path.GetDirectoryName(strFilePath);
				historyFilePath = Path.Combine(historyFilePath, "HistoryResults.xml");
				// CRLF first becomes LF so it is not doubled, then every LF becomes CRLF, and a
				// final CRLF ends the entry. For example, "a\r\nb\nc" is stored as
				// "a\r\nb\r\nc\r\n".
				sData = sData.Replace("\r\n", "\n");
				sData = sData.Replace("\n", "\r\n") + "\r\n";
				// AppendText creates HistoryResults.xml on first use and adds to its end after
				// that, so after two replies it holds two documents one after the other.
				sw = System.IO.File.AppendText(historyFilePath);
				sw.Write(sData);
				sw.Close();

				XmlReaderSettings settings = new XmlReaderSettings();
				// CloseInput makes the reader close the file it opened. Skipping whitespace lets
				// the Read after the status attribute land straight on Response's first child.
				settings.CloseInput = true;
				settings.IgnoreComments = true;
				settings.IgnoreWhitespace = true;

				using (XmlReader reader = XmlReader.Create(filePath, settings))
				{

					result.ErrorMessage = "";
					result.TransactionStatus = "Unknown";
					result.Status = StatusCodes.Failed;

					// ReadToDescendant finds the first Response element anywhere below the root.
					// Without one, the else branch reads a TransactionResponse element's text
					// instead.
					if (reader.ReadToDescendant("Response"))
					{

						if (reader.MoveToAttribute("id"))
							result.ID = reader.Value;
						if (reader.MoveToAttribute("status"))
						{
							// The compares are case-sensitive, so only lowercase "successful",
							// "failed" and "error" are recognized. Any other status leaves Status
							// Failed with an empty message.
							if (String.Compare(reader.Value, "successful", false) == 0)
							{
								result.Status = StatusCodes.Success;
								// Read moves from the status attribute to the first node inside
								// Response; if nothing can be read, the reply counts as Warning.
								if (reader.Read())
								{
									// For a Status command, the child's value attribute is the
									// transaction's status. For any other command it is the
									// transaction id, and the child's own status attribute sets
									// Status.
									if (RequestCommand != RequestCommands.Status)
									{
										if (reader.MoveToAttribute("value"))
											result.TransactionID = reader.Value;
										else
										{
											result.TransactionID = "";
										}
										if (reader.MoveToAttribute("status"))
										{
											result.TransactionStatus = reader.Value;
											if (String.Compare(result.TransactionStatus, "failed", false) == 0)
											{
												result.Status = StatusCodes.Failed;
												// ReadElementString moves back from the attribute to
												// its element and returns that element's text. It
												// throws if the element holds child elements, and
												// the outer catch reports that as Error.
												result.ErrorMessage = reader.ReadElementString();
											}
											else if (String.Compare(result.TransactionStatus, "error", false) == 0)
											{
												result.Status = StatusCodes.Error;
												result.ErrorMessage = reader.ReadElementString();
											}
											else
											{
												// Any transaction status other than "failed" or
												// "error" counts as Success, and the element's text
												// still becomes ErrorMessage.
												result.Status = StatusCodes.Success;
												result.ErrorMessage = reader.ReadElementString();
											}
										}
										else
										{
											result.TransactionStatus = "Unknown";
										}
									}
									else
									{
										if (reader.MoveToAttribute("value"))
											result.TransactionStatus = reader.Value;
										else
										{
											result.TransactionStatus = "";
										}
									}
								}
								else
								{
									result.Status = StatusCodes.Warning;
									result.ErrorMessage = "Unable to read transaction details";
								}
							}
							else if (String.Compare(reader.Value, "failed", false) == 0)
							{
								result.Status = StatusCodes.Failed;
								result.ErrorMessage = reader.ReadElementString();
							}
							else if (String.Compare(reader.Value, "error", false) == 0)
							{
								result.Status = StatusCodes.Error;
								result.ErrorMessage = reader.ReadElementString();
							}
						}
						else
						{
							// A Response without a status attribute counts as Failed, with its
							// text as the message.
							result.Status = StatusCodes.Failed;
							result.ErrorMessage = reader.ReadElementString();
						}
					}
					else
					{
						result.Status = StatusCodes.Failed;
						// The file is read again from the start because the first reader has
						// already passed the whole document.
						reader.Close();

						XmlReader responseReader = XmlReader.Create(filePath, settings);
						if (responseReader.ReadToDescendant("TransactionResponse"))
							result.ErrorMessage = responseReader.ReadElementString();
						responseReader.Close();
					}
				}
			}
			catch (Exception processResultsException)
			{
				result.Status = StatusCodes.Error;
				result.ErrorMessage = processResultsException.ToString();
			}

			return result;
		}

		/// <summary>
		/// POSTs the prepared request text to URL as text/xml, hands the reply stream to
		/// ReceiveResults and returns what it parses. A failure to connect, send or receive gives
		/// Status Error, ErrorCode -1 and a fixed message. ReceiveResults already turns parsing
		/// errors into a Results.
		/// </summary>
		private Results PostXML(StreamReader XMLData)
		{
			Results _result = new Results();
			Stream dataStream = null;
			HttpWebResponse httpResponse = null;

			try
			{
				Byte[] byteArray;
				Stream responseStream = null;
				// WebRequest.Create throws for an empty or malformed URL, which ends in the Error
				// result.
				WebRequest httpRequest = HttpWebRequest.Create(strURL);
				httpRequest.ContentType = "text/xml";
				httpRequest.Method = "POST";
				dataStream = httpRequest.GetRequestStream();
				string XMLString = XMLData.ReadToEnd();

				// Every double quote in the request is turned into a single quote before it is
				// sent; apostrophes are escaped first so they cannot end a value early.
				XMLString = XMLString.Replace("'", "&apos;").Replace("\"", "'");

				// ASCII encoding turns each non-ASCII character into '?', so names or notes with
				// accented letters reach the server altered.
				byteArray = new ASCIIEncoding().GetBytes(XMLString);

				dataStream.Write(byteArray, 0, byteArray.Length);
				dataStream.Close();

				// GetResponse throws WebException for HTTP error statuses as well as network
				// failures, and the catch closes that exception's response.
				httpResponse = (HttpWebResponse) httpRequest.GetResponse();
				responseStream = httpResponse.GetResponseStream();

				_result = ReceiveResults(responseStream);
				// The streams are closed here on success and in the catch below when an
				// exception is thrown.
				if (!(XMLData == null))
					XMLData.Close();
				if (!(httpResponse == null))
					httpResponse.Close();
				if (!(dataStream == null))
					dataStream.Close();
			}
			catch (Exception postXMLException)
			{
				WebException webException = postXMLException as WebException;
				if (webException != null && webException.Response != null)
					webException.Response.Close();
				if (!(XMLData == null))
					XMLData.Close();
				if (!(httpResponse == null))
					httpResponse.Close();
				if (!(dataStream == null))
					dataStream.Close();
				_result.Status = StatusCodes.Error;
				_result.ErrorCode = -1;
				_result.ErrorMessage = "Unknown Error: Possibly a connection failure with the server";
			}

			// The request holds the service login in clear text, so its file goes once it is sent.
			File.Delete(strFilePath);
			return _result;
		}
	}
}
