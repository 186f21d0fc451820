// A plain stand-in for the jallator payment gateway (a billing service) so that the program's
// code can run: an HTTP server on 127.0.0.1 answering the SOAP requests (rpc/encoded, urn:jallator)
// that the proxy (CyvaDex.com.jallator.www) sends to /sandbox and /live. Merchants (source key
// and PIN per path) come from merchants.txt beside it. Transactions are kept for the run; a card that fails the Luhn check, a
// zero amount, or a check without account or whose routing number fails its check digit is declined. Receipt e-mails are written as
// files into the outbox folder.
// Usage: mono Gateway.exe <port> <outbox folder>
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Security;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;

namespace Gateway
{
    public class Program
    {
        private class Tran
        {
            public string State;
            public double Amount;
            public string Holder;
        }

        private static Dictionary<string, string> merchants = new Dictionary<string, string>();
        private static Dictionary<string, Tran> trans = new Dictionary<string, Tran>();
        private static int lastRef = 1000;
        private static string outbox;

        public static void Main(string[] args)
        {
            outbox = args[1];
            Directory.CreateDirectory(outbox);
            foreach (string line in File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "merchants.txt")))
            {
                string[] f = line.Split(new char[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries);
                if (f.Length == 3 && !line.StartsWith("#")) merchants[f[0] + "|" + f[1]] = f[2];
            }
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + args[0] + "/");
            listener.Start();
            Console.WriteLine("Gateway stand-in on http://127.0.0.1:" + args[0] + "/sandbox and /live, outbox " + outbox);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                string reply;
                try
                {
                    reply = Answer(ctx.Request.Url.AbsolutePath.Trim('/'), ctx.Request.InputStream);
                }
                catch (Exception e)
                {
                    ctx.Response.StatusCode = 500;
                    reply = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" + SecurityElement.Escape(e.Message) + "</faultstring><detail /></soap:Fault>";
                }
                byte[] data = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope"
                    + " xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\" xmlns:tns=\"urn:jallator\""
                    + " xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\">"
                    + "<soap:Body>" + reply + "</soap:Body></soap:Envelope>");
                ctx.Response.ContentType = "text/xml; charset=utf-8";
                ctx.Response.OutputStream.Write(data, 0, data.Length);
                ctx.Response.Close();
            }
        }

        private static string Answer(string path, Stream request)
        {
            XmlDocument doc = new XmlDocument();
            doc.Load(request);
            XmlElement call = (XmlElement)doc.DocumentElement["Body", "http://schemas.xmlsoap.org/soap/envelope/"].FirstChild;
            string op = call.LocalName;
            XmlElement token = Get(call, "Token");
            string key = Text(token, "SourceKey");
            string pin;
            if (!merchants.TryGetValue(path + "|" + key, out pin)) throw new Exception("Invalid source key");
            XmlElement hash = Get(token, "PinHash");
            if (Md5(key + Text(hash, "Seed") + pin) != Text(hash, "HashValue")) throw new Exception("Invalid PIN hash");

            string refNum = Text(call, "RefNum");
            Tran tran;
            trans.TryGetValue(path + "|" + refNum, out tran);
            switch (op)
            {
                case "runCheckSale":
                case "runSale":
                case "runAuthOnly":
                case "runCredit":
                case "postAuth":
                    return Return(op, "tns:TransactionResponse", Run(path, op, Get(call, "Params")));
                case "captureTransaction":
                    if (tran == null || tran.State != "runAuthOnly")
                        return Return(op, "tns:TransactionResponse", Response("E", "Error", refNum, "", "20", "Transaction not found or not an open authorization"));
                    tran.State = "captured";
                    tran.Amount = Number(Text(call, "Amount"));
                    return Return(op, "tns:TransactionResponse", Response("A", "Approved", refNum, refNum.PadLeft(6, '0'), "0", "Approved"));
                case "voidTransaction":
                    bool voided = tran != null && tran.State != "voided";
                    if (voided) tran.State = "voided";
                    return Return(op, "xsd:boolean", voided ? "true" : "false");
                case "emailTransactionReceiptByName":
                    if (tran == null) throw new Exception("Transaction not found");
                    File.WriteAllText(Path.Combine(outbox, path + "-" + refNum + ".eml"), "To: " + Text(call, "Email")
                        + "\nSubject: Receipt " + refNum + " (" + Text(call, "ReceiptName") + ")\n\n" + tran.Holder + " "
                        + tran.Amount.ToString("0.00", CultureInfo.InvariantCulture) + " " + tran.State + "\n");
                    return Return(op, "xsd:boolean", "true");
                case "getAccountDetails":
                    return Return(op, "tns:AccountDetails", Field("CreditCardPlatform", "Test Bed") + Field("Industry", "Retail (Card Present)") + Field("CheckPlatform", "TestBed"));
            }
            throw new Exception("Unsupported operation " + op);
        }

        private static string Run(string path, string op, XmlElement p)
        {
            double amount = Number(Text(Get(p, "Details"), "Amount"));
            XmlElement card = Get(p, "CreditCardData");
            bool approved;
            if (op == "runCheckSale")
            {
                XmlElement check = Get(p, "CheckData");
                approved = amount > 0 && Routing(Text(check, "Routing")) && Text(check, "Account") != "";
            }
            else
            {
                // A swiped card carries its number in the track data.
                string number = Text(card, "CardNumber");
                if (number == "") number = Regex.Match(Text(card, "MagStripe"), "[0-9]{12,19}").Value;
                approved = amount > 0 && Luhn(number);
            }
            string refNum = (++lastRef).ToString();
            if (!approved) return Response("D", "Declined", refNum, "", "10", op == "runCheckSale" ? "Check declined" : "Card declined");
            Tran tran = new Tran();
            tran.State = op;
            tran.Amount = amount;
            tran.Holder = Text(p, "AccountHolder");
            trans[path + "|" + refNum] = tran;
            string auth = op == "postAuth" ? Text(p, "AuthCode") : refNum.PadLeft(6, '0');
            return Response("A", "Approved", refNum, auth, "0", "Approved")
                + Field("AvsResult", Text(card, "AvsZip") != "" ? "Address: Match & 5 Digit Zip: Match" : "No AVS response")
                + Field("AvsResultCode", Text(card, "AvsZip") != "" ? "YYY" : "")
                + Field("CardCodeResult", Text(card, "CardCode") != "" ? "Match" : "Not Processed")
                + Field("CardCodeResultCode", Text(card, "CardCode") != "" ? "M" : "P");
        }

        private static string Response(string code, string result, string refNum, string auth, string errorCode, string error)
        {
            return Field("ResultCode", code) + Field("Result", result) + Field("RefNum", refNum, "xsd:integer") + Field("AuthCode", auth)
                + Field("BatchNum", "1", "xsd:integer") + Field("ErrorCode", errorCode, "xsd:integer") + Field("Error", error);
        }

        private static string Return(string op, string type, string value)
        {
            return "<tns:" + op + "Response soap:encodingStyle=\"http://schemas.xmlsoap.org/soap/encoding/\"><" + op + "Return xsi:type=\"" + type + "\">"
                + value + "</" + op + "Return></tns:" + op + "Response>";
        }

        private static string Field(string name, string value, string type = "xsd:string")
        {
            return "<" + name + " xsi:type=\"" + type + "\">" + SecurityElement.Escape(value) + "</" + name + ">";
        }

        /// <summary>
        /// The named child of an encoded element, following its href to the multi-referenced
        /// element in the body; null when absent.
        /// </summary>
        private static XmlElement Get(XmlElement parent, string name)
        {
            if (parent == null) return null;
            foreach (XmlNode n in parent.ChildNodes)
            {
                XmlElement e = n as XmlElement;
                if (e == null || e.LocalName != name) continue;
                if (!e.HasAttribute("href")) return e;
                return (XmlElement)e.OwnerDocument.SelectSingleNode("//*[@id='" + e.GetAttribute("href").Substring(1) + "']");
            }
            return null;
        }

        private static string Text(XmlElement parent, string name)
        {
            XmlElement e = Get(parent, name);
            return e == null ? "" : e.InnerText;
        }

        private static double Number(string text)
        {
            double d;
            double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out d);
            return d;
        }

        private static bool Luhn(string number)
        {
            if (number.Length == 0) return false;
            int sum = 0;
            for (int i = 0; i < number.Length; i++)
            {
                int d = number[number.Length - 1 - i] - '0';
                if (i % 2 == 1) d = d * 2 > 9 ? d * 2 - 9 : d * 2;
                sum += d;
            }
            return sum % 10 == 0;
        }

        // An ABA routing number: nine digits whose weighted sum (3, 7, 1, ...) is a multiple of 10.
        private static bool Routing(string number)
        {
            if (!Regex.IsMatch(number, "^[0-9]{9}$")) return false;
            int sum = 0;
            for (int i = 0; i < 9; i++) sum += (number[i] - '0') * new int[] { 3, 7, 1 }[i % 3];
            return sum % 10 == 0;
        }

        private static string Md5(string input)
        {
            StringBuilder sb = new StringBuilder();
            foreach (byte b in MD5.Create().ComputeHash(Encoding.Default.GetBytes(input))) sb.Append(b.ToString("x2"));
            return sb.ToString();
        }
    }
}
