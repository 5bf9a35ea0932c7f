// Stand-in for the maker's web services, which can't be had here: TCInHouse (billing and licensing),
// TCLogins (registration, notices, updates, support meetings), CheckGuard (watch-list, check and ID
// verification) and ErrService (error reports). One HttpListener on 127.0.0.1 answers the SOAP 1.1
// (document/literal, wrapped) calls that the program's proxies make, each from its request:
// - licence, registration, rental and payment calls are refused: rental, maintenance and CheckGuard
//   dates are the day before the request, payments are declined, prices and balances are 0,
//   e-mailed registration is not accepted, registration codes are empty, account status is a fault;
// - watch-list (OFAC), check and ID verification and bank look-ups match the request against the
//   lists in the data folder (watchlist.tsv, accounts.tsv, banks.tsv, identities.tsv);
// - notices, the latest version and the files on offer come from notices.txt, version.txt and files/;
//   GET /files/<name> hands a file over; a meeting ID is made for each meeting request;
// - error reports are accepted and discarded;
// - Check21 batches (the processor's XML, posted to the store's Check21 URL) are accepted check by
//   check and their status answered from what was received; a customer's company sent in that XML is accepted too.
// Usage: mono WebServices.exe [port] [data folder]. On start it points the program's RenewURL
// registry override (HKLM\SOFTWARE\CyviNia\MelvaLor\Configuration) at itself.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace WebServices
{
    class Refused : Exception
    {
        public Refused(string message) : base(message) { }
    }

    static class Program
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace CheckGuardTypes = "http://vendor.example/CheckGuard";
        static readonly XNamespace IDResultTypes = "http://cyviniainc.com/CheckGuard";
        static readonly XNamespace PaymentTypes = "http://inhouse.belmevik.com/";
        static readonly XNamespace LoginTypes = "http://service.example/MelvaLorLogin";
        static string DataPath;
        static string BaseUrl;
        static int MeetingCount;

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 18733;
            DataPath = Path.GetFullPath(args.Length > 1 ? args[1] : "data");
            BaseUrl = "http://127.0.0.1:" + port + "/";
            using (var key = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(@"SOFTWARE\CyviNia\MelvaLor\Configuration"))
                key.SetValue("RenewURL", BaseUrl + "process.asmx");
            var listener = new HttpListener();
            listener.Prefixes.Add(BaseUrl);
            listener.Start();
            Console.WriteLine("Web services stand-in on " + BaseUrl + ", data in " + DataPath);
            while (true)
            {
                var context = listener.GetContext();
                ThreadPool.QueueUserWorkItem(_ => Handle(context));
            }
        }

        static void Handle(HttpListenerContext context)
        {
            var response = context.Response;
            try
            {
                string reply;
                if (context.Request.HttpMethod == "GET")
                {
                    string path = context.Request.Url.AbsolutePath;
                    if (path.StartsWith("/files/"))
                    {
                        string file = Path.Combine(DataPath, "files", Path.GetFileName(Uri.UnescapeDataString(path)));
                        if (!File.Exists(file)) { response.StatusCode = 404; response.Close(); return; }
                        response.ContentType = "application/octet-stream";
                        byte[] bytes = File.ReadAllBytes(file);
                        response.OutputStream.Write(bytes, 0, bytes.Length);
                        response.Close();
                        return;
                    }
                    response.ContentType = "text/plain";
                    reply = "MelvaLor web services stand-in\n";
                }
                else
                {
                    var request = XDocument.Parse(new StreamReader(context.Request.InputStream).ReadToEnd());
                    if (request.Root.Name.LocalName == "TransactionRequest")
                    {
                        response.ContentType = "text/xml";
                        reply = Processor(request.Root).ToString(SaveOptions.DisableFormatting);
                        byte[] answer = Encoding.UTF8.GetBytes(reply);
                        response.OutputStream.Write(answer, 0, answer.Length);
                        response.Close();
                        return;
                    }
                    var call = request.Root.Element(Soap + "Body").Elements().First();
                    response.ContentType = "text/xml; charset=utf-8";
                    try
                    {
                        var answer = new XElement(call.Name.Namespace + (call.Name.LocalName + "Response"), Answer(call));
                        reply = Envelope(answer);
                        Console.WriteLine(call.Name.LocalName);
                    }
                    catch (Refused refusal)
                    {
                        response.StatusCode = 500;
                        reply = Envelope(new XElement(Soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", refusal.Message), new XElement("detail")));
                        Console.WriteLine(call.Name.LocalName + ": " + refusal.Message);
                    }
                }
                byte[] body = Encoding.UTF8.GetBytes(reply);
                response.OutputStream.Write(body, 0, body.Length);
                response.Close();
            }
            catch (Exception ex)
            {
                Console.WriteLine(ex);
                try { response.StatusCode = 400; response.Close(); } catch { }
            }
        }

        // The payment processor's XML interface (TCProcessor), used here for Check21: each check of a
        // batch is a payment request carrying the batch ID, which is accepted and counted; a status
        // request answers what the batch holds, an unknown batch fails. A customer's company (its
        // CheckDetails beside the Authentication, with no Request) is accepted as a payment is.
        static readonly Dictionary<string, List<decimal>> Batches = new Dictionary<string, List<decimal>>();

        static XElement Processor(XElement request)
        {
            var auth = request.Element("Authentication");
            var req = request.Element("Request");
            string id = (string)req?.Attribute("id") ?? "";
            Func<string, string, XElement> failed = (status, message) =>
                new XElement("TransactionResponse", new XElement("Response", new XAttribute("id", id), new XAttribute("status", status), message));
            if (auth == null || string.IsNullOrEmpty((string)auth.Attribute("username")))
                return failed("failed", "Authentication failed: no user name");
            string command = (string)req?.Attribute("command") ?? "";
            string batch = (string)req?.Descendants("TransactionID").FirstOrDefault()?.Attribute("value") ?? id;
            lock (Batches)
            {
                if (command == "status")
                {
                    if (!Batches.ContainsKey(batch)) return failed("failed", "Unknown batch " + batch);
                    var checks = Batches[batch];
                    return new XElement("TransactionResponse", new XElement("Response", new XAttribute("id", id), new XAttribute("status", "successful"),
                        new XElement("Status", new XAttribute("value", "Received: " + checks.Count + " check(s), " + checks.Sum().ToString("0.00")))));
                }
                var details = request.Descendants("CheckDetails").FirstOrDefault();
                bool company = req == null && details?.Attribute("company") != null;
                if ((command != "payment" && !company) || details == null) return failed("error", "Unsupported request: " + command);
                if (string.IsNullOrEmpty((string)details.Attribute("routing")) || string.IsNullOrEmpty((string)details.Attribute("account")))
                    return new XElement("TransactionResponse", new XElement("Response", new XAttribute("id", id), new XAttribute("status", "successful"),
                        new XElement("TransactionID", new XAttribute("value", batch), new XAttribute("status", "failed"), "The check has no routing or account number")));
                if (company)
                    return new XElement("TransactionResponse", new XElement("Response", new XAttribute("id", id), new XAttribute("status", "successful"),
                        new XElement("TransactionID", new XAttribute("value", batch), new XAttribute("status", "accepted"), "Company " + (string)details.Attribute("company") + " saved")));
                if (!Batches.ContainsKey(batch)) Batches[batch] = new List<decimal>();
                decimal amount;
                decimal.TryParse((string)req.Descendants("Payment").FirstOrDefault()?.Attribute("amount"), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, out amount);
                Batches[batch].Add(amount);
                return new XElement("TransactionResponse", new XElement("Response", new XAttribute("id", id), new XAttribute("status", "successful"),
                    new XElement("TransactionID", new XAttribute("value", batch), new XAttribute("status", "accepted"), "Check " + (string)details.Attribute("check") + " accepted")));
            }
        }

        static string Envelope(XElement content)
        {
            var envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), new XElement(Soap + "Body", content));
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?>" + envelope.ToString(SaveOptions.DisableFormatting);
        }

        // The operation's answer: the <Name>Result element, or nothing for a one-way call.
        static object Answer(XElement call)
        {
            string op = call.Name.LocalName;
            XNamespace ns = call.Name.Namespace;
            Func<object, XElement> result = value => new XElement(ns + (op + "Result"), value);
            string yesterday = DateTime.Today.AddDays(-1).ToString("yyyy-MM-ddTHH:mm:ss");
            switch (op)
            {
                // TCInHouse: nothing is paid or registered here.
                case "GetNextRentalPayDate":
                case "GetCheckGuardExpirationDate":
                case "GetMaintenanceExpirationDate":
                    return result(yesterday);
                case "ProcessPayment":
                case "PayFuseProcessCard":
                case "PayFuseProcessCheck":
                    return result(Declined(call));
                case "RenewRental":
                case "RenewLease":
                case "RenewCheckGuard":
                case "RenewAnnualMaintenance":
                case "AddCheckGuardRetention":
                case "IsLeasePaidOff":
                    return result("false");
                case "GetRentalType":
                case "GetMelvaLorSerialNumber":
                case "GetOtherDescription":
                case "getPaymentAddress":
                    return result("");
                case "GetOtherCharges":
                    return result(new XElement(ns + "string", "None"));
                case "GetLeaseType":
                    throw new Refused("No lease is held on account " + Text(call, "AccountInfo", "AccountNumber"));

                // TCLogins
                case "EmailRegistrationData":
                    return result("Registration by e-mail is not accepted");
                case "GenerateRegCode":
                case "NewUploadLocation":
                case "NewUploadLocation2":
                case "GetBuyNowLocation":
                    return result("");
                case "UpdateOnlineStatus":
                    return result("true");
                case "UploadLocation":
                case "ConfirmFileComplete":
                    return null;
                case "CheckLatestVersion":
                case "CheckLatestVersion2":
                case "CheckLatestVersion3":
                    return result(ReadFile("version.txt").Trim());
                case "GetUpdatePath":
                case "GetUpdatePath2":
                case "GetUpdateDetailLocation":
                    return result(BaseUrl + "files/");
                case "GetAvailableFiles":
                    return result(AvailableFiles(ns));
                case "GetNotices":
                case "GetNotices2":
                case "GetNotices3":
                    return result(Notices(ns));
                case "GetMeetingID":
                    int count = Interlocked.Increment(ref MeetingCount);
                    return result((Math.Abs((Text(call, "strAccountNumber") + DateTime.Now.Ticks).GetHashCode()) % 900000 * 1000 + count % 1000 + 100000000).ToString());

                // CheckGuard
                case "CheckOFACQuick":
                    return result(WatchListMatches(call).Any() ? "true" : "false");
                case "CheckOFACSimple":
                    return result(WatchListMatches(call).Any() ? "True" : "False");
                case "CheckOFAC":
                    return result(WatchListMatches(call).DefaultIfEmpty(new XElement("x", new XElement(CheckGuardTypes + "FoundMatch", "false"))).First().Elements());
                case "CheckOFACNew":
                    return result(WatchListMatches(call).Select(m => new XElement(ns + "sOFACData", m.Elements())));
                case "GetInfoData":
                    return result(InfoData(Text(call, "RoutingNumber"), Text(call, "AccountNumber"), null));
                case "GetCompanyInfoData":
                    return result(InfoData(null, null, Text(call, "CompanyName")));
                case "VerifyID":
                    return result(VerifyID(call.Elements().First(e => e.Name.LocalName == "IDInfo")));
                case "VerifyCheck":
                    return result(VerifyCheck(Text(call, "CheckRecord", "RoutingNo"), Text(call, "CheckRecord", "AccountNo"), Text(call, "CustomerFirst"), Text(call, "CustomerLast")));
                case "VerifyCheckSingle":
                case "VerifySingle":
                    return result(VerifyCheck(Text(call, "RoutingNumber"), Text(call, "AccountNumber"), Text(call, "CustomerFirst"), Text(call, "CustomerLast")));
                case "VerifyCheckGuard":
                    return result(CheckStatus(Text(call, "RoutingNo"), Text(call, "AccountNo")));
                case "GetCurrentStatus":
                    throw new Refused("No CheckGuard subscription is active for this location");
                case "Register":
                    throw new Refused("Registration is not accepted");

                // ErrService: accepted and discarded.
                case "ReportError":
                case "NewReportError":
                case "NewReportError2":
                case "NewReportError3":
                case "ReportMICRError":
                case "LogMSR":
                case "LogMICR":
                case "SendErrorViaEmail":
                    return null;
            }
            if (op.StartsWith("Get") && (op.Contains("Price") || op.Contains("Payment") || op.Contains("Due") || op.Contains("Balance") || op.Contains("Retention")))
                return result("0");
            throw new Refused("The stand-in does not answer " + op);
        }

        static IEnumerable<XElement> Declined(XElement call)
        {
            string amount = Text(call, "PaymentAmount");
            return new[] {
                T(PaymentTypes, "ProcessorStatus", "Declined"),
                T(PaymentTypes, "RequestStatus", "Success"),
                T(PaymentTypes, "CardProcResp_CcReturnMsg", "Declined: no payment of " + amount + " is taken here"),
                T(PaymentTypes, "Overview_TransactionStatus", "D"),
                T(PaymentTypes, "Overview_CcReturnMsg", "Declined"),
                T(PaymentTypes, "Overview_DateTime", DateTime.Now.ToString("s")),
                T(PaymentTypes, "ExtraData_ServerError", "")
            };
        }

        static XElement T(XNamespace ns, string name, object value)
        {
            return new XElement(ns + name, value);
        }

        // A parameter's text, or a field's of a complex parameter; "" when it is missing.
        static string Text(XElement call, params string[] path)
        {
            XElement e = call;
            foreach (string name in path)
            {
                e = e?.Elements().FirstOrDefault(x => x.Name.LocalName == name);
            }
            return e?.Value ?? "";
        }

        static string ReadFile(string name)
        {
            string path = Path.Combine(DataPath, name);
            return File.Exists(path) ? File.ReadAllText(path) : "";
        }

        // The rows of a tab-separated list, keyed by its header line (which starts with #).
        static List<Dictionary<string, string>> Rows(string name)
        {
            var rows = new List<Dictionary<string, string>>();
            string[] header = null;
            foreach (string line in ReadFile(name).Split('\n').Select(l => l.TrimEnd('\r')).Where(l => l.Trim() != ""))
            {
                string[] cells = line.Split('\t');
                if (line.StartsWith("#")) { header = line.TrimStart('#').Split('\t').Select(h => h.Trim()).ToArray(); continue; }
                var row = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                for (int i = 0; i < header.Length; i++) row[header[i]] = i < cells.Length ? cells[i].Trim() : "";
                rows.Add(row);
            }
            return rows;
        }

        // Upper case letters and digits only, one space between words.
        static string Norm(string s)
        {
            var words = new string((s ?? "").ToUpperInvariant().Select(c => char.IsLetterOrDigit(c) ? c : ' ').ToArray())
                .Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            return string.Join(" ", words);
        }

        static string Digits(string s)
        {
            return new string((s ?? "").Where(char.IsDigit).ToArray());
        }

        static IEnumerable<XElement> WatchListMatches(XElement call)
        {
            string name = Norm(Text(call, "CustomerFirst") + " " + Text(call, "CustomerLast"));
            foreach (var row in Rows("watchlist.tsv"))
            {
                if (name == "" || (name != Norm(row["FirstName"] + " " + row["LastName"]) && name != Norm(row["AKAFirstName"] + " " + row["AKALastName"])))
                    continue;
                var match = new XElement("sOFACData", T(CheckGuardTypes, "FoundMatch", "true"));
                foreach (var cell in row.Where(c => c.Value != ""))
                    match.Add(T(CheckGuardTypes, cell.Key, cell.Value));
                yield return match;
            }
        }

        static IEnumerable<XElement> InfoData(string routing, string account, string companyName)
        {
            var info = new List<XElement>();
            var bank = Rows("banks.tsv").FirstOrDefault(b => routing != null && Digits(b["Routing"]) == Digits(routing));
            var company = Rows("accounts.tsv").FirstOrDefault(a => companyName == null
                ? Digits(a["Routing"]) == Digits(routing) && Digits(a["Account"]) == Digits(account)
                : Norm(a["Name"]) == Norm(companyName));
            info.Add(T(CheckGuardTypes, "CompanyExists", company != null ? "true" : "false"));
            if (company != null)
                foreach (string field in new[] { "Name", "Address1", "City", "State", "Zip", "Phone" })
                    info.Add(T(CheckGuardTypes, "Company" + field, company[field]));
            info.Add(T(CheckGuardTypes, "BankExists", bank != null ? "true" : "false"));
            if (bank != null)
                foreach (string field in new[] { "Name", "Address1", "City", "State", "Zip", "Phone", "Fax", "NSFCharge" })
                    info.Add(T(CheckGuardTypes, "Bank" + field, bank[field]));
            return info;
        }

        // The account's row in accounts.tsv, found by routing and account number, else by holder name.
        static Dictionary<string, string> Account(string routing, string account, string holder)
        {
            var rows = Rows("accounts.tsv");
            if (Digits(routing) != "" && Digits(account) != "")
                return rows.FirstOrDefault(a => Digits(a["Routing"]) == Digits(routing) && Digits(a["Account"]) == Digits(account));
            return Norm(holder) == "" ? null : rows.FirstOrDefault(a => Norm(a["Name"]) == Norm(holder));
        }

        // The reply that TCProcessor's ReceiveResults reads.
        static string VerifyCheck(string routing, string account, string first, string last)
        {
            string id = Guid.NewGuid().ToString("N").Substring(0, 12);
            var response = new XElement("Response", new XAttribute("id", id));
            if ((Digits(routing) == "" || Digits(account) == "") && Norm(first + " " + last) == "")
            {
                response.Add(new XAttribute("status", "failed"), "No account or customer was given");
            }
            else
            {
                var row = Account(routing, account, first + " " + last);
                bool bad = row != null && row["Status"].ToUpperInvariant() != "OK";
                string message = row == null ? "No record on file" : bad ? row["Status"] + ": " + row["Note"] : "Account in good standing";
                response.Add(new XAttribute("status", "successful"),
                    new XElement("Transaction", new XAttribute("value", id), new XAttribute("status", bad ? "failed" : "approved"), message));
            }
            return new XElement("TransactionResponse", response).ToString(SaveOptions.DisableFormatting);
        }

        static IEnumerable<XElement> CheckStatus(string routing, string account)
        {
            var row = Account(routing, account, null);
            string status = row == null ? "Pending" : row["Status"].ToUpperInvariant() == "OK" ? "Cleared" : "BadCheck";
            return new[] {
                T(CheckGuardTypes, "RoutingNo", routing), T(CheckGuardTypes, "AccountNo", account),
                T(CheckGuardTypes, "CustomerName", row?["Name"] ?? ""), T(CheckGuardTypes, "CurrentStatus", status),
                T(CheckGuardTypes, "Notes", row?["Note"] ?? "")
            };
        }

        // Finds the person by SSN, else by driver's licence, and compares each detail given.
        static IEnumerable<XElement> VerifyID(XElement id)
        {
            Func<string, string> f = name => Text(id, name);
            var person = Rows("identities.tsv").FirstOrDefault(p =>
                (Digits(f("SSN")) != "" && Digits(p["SSN"]) == Digits(f("SSN"))) ||
                (Norm(f("DLNumber")) != "" && Norm(p["DLNumber"]) == Norm(f("DLNumber")) && Norm(p["DLState"]) == Norm(f("DLState"))));
            var results = new List<XElement> { T(IDResultTypes, "TransactionID", Guid.NewGuid().ToString("N").Substring(0, 12)) };
            if (person == null)
            {
                results.Add(T(IDResultTypes, "ErrorCode", "No record was found for this SSN or driver's licence"));
                return results;
            }
            int score = 0;
            Action<string, string, bool> check = (field, what, same) =>
            {
                if (same) score += 20;
                results.Add(T(IDResultTypes, field, same ? "Match" : "No match"));
                results.Add(T(IDResultTypes, field + "Message", what + (same ? " matches the record" : " does not match the record")));
            };
            check("PrimaryResult", "The name", Norm(f("FirstName") + " " + f("LastName")) == Norm(person["FirstName"] + " " + person["LastName"]));
            check("AddressVerificationResult", "The address", Norm(f("Address")) == Norm(person["Address"]) && Digits(f("ZipCode")) == Digits(person["ZipCode"]));
            check("PhoneVerificationResult", "The phone number", Digits(f("Phone")) != "" && Digits(f("Phone")) == Digits(person["Phone"]));
            check("SocialSecurityNumberResult", "The SSN", Digits(f("SSN")) == Digits(person["SSN"]));
            results.Add(T(IDResultTypes, "DLResultCode", Norm(f("DLNumber")) == Norm(person["DLNumber"]) ? "Match" : "No match"));
            results.Add(T(IDResultTypes, "DLResultMessage", "Driver's licence " + f("DLState") + " " + f("DLNumber")));
            if (Norm(f("DLNumber")) == Norm(person["DLNumber"])) score += 20;
            // The record on file, as the SSN's and the licence's details.
            var record = new[] { "LastName", "FirstName", "Address", "City", "State", "ZipCode" }.Select(name => T(CheckGuardTypes, name, person[name]));
            results.Add(new XElement(IDResultTypes + "SSNDetails", new XElement(IDResultTypes + "SSNDetail", record)));
            results.Add(new XElement(IDResultTypes + "DLDetails", record));
            results.Add(T(IDResultTypes, "NumSSNDetailRecords", 1));
            results.Add(T(IDResultTypes, "ErrorCode", "0"));
            results.Add(T(IDResultTypes, "CheckPointScore", score.ToString()));
            results.Add(T(IDResultTypes, "AuthScore", score.ToString()));
            return results;
        }

        // notices.txt: one notice a block, blocks apart by a blank line, one field a line.
        static IEnumerable<XElement> Notices(XNamespace ns)
        {
            foreach (string block in ReadFile("notices.txt").Replace("\r", "").Split(new[] { "\n\n" }, StringSplitOptions.RemoveEmptyEntries))
            {
                var lines = block.Split('\n').Where(l => l.Trim() != "");
                yield return new XElement(ns + "ArrayOfString", lines.Select(l => new XElement(ns + "string", l)));
            }
        }

        static IEnumerable<XElement> AvailableFiles(XNamespace ns)
        {
            string folder = Path.Combine(DataPath, "files");
            if (!Directory.Exists(folder)) yield break;
            foreach (var file in new DirectoryInfo(folder).GetFiles().OrderBy(f => f.Name))
            {
                string ext = file.Extension.ToLowerInvariant();
                yield return new XElement(ns + "DownloadFileInfo",
                    T(LoginTypes, "UID", file.Name), T(LoginTypes, "DateAdded", file.LastWriteTime.ToString("s")),
                    T(LoginTypes, "FileName", file.Name),
                    T(LoginTypes, "FileType", ext == ".exe" || ext == ".msi" || ext == ".dll" ? "Program" : "Document"),
                    T(LoginTypes, "FileDescription", file.Name), T(LoginTypes, "SourceLocation", BaseUrl + "files/" + Uri.EscapeDataString(file.Name)),
                    T(LoginTypes, "Destination", file.Name), T(LoginTypes, "FileSize", file.Length),
                    T(LoginTypes, "RunAfterDownload", ext == ".exe" || ext == ".msi" ? "true" : "false"));
            }
        }
    }
}
