using System;
using System.Net;
using System.Text;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// The full-page receipt for a "System" printer: the chosen copies as one HTML page in the
    /// company's font and logo, printed once the page is loaded. Mono's WebBrowser renders and
    /// prints nothing, so there the page is only held in DocumentText.
    /// </summary>
    public partial class Browser : Form
    {
        public Company Company;
        public Transaction Transaction;
        public bool Merchant, Customer;
        public String SFont, SFontSize, SLogo, sLogoHeight, sLogoWidth;
        public Browser()
        {
            InitializeComponent();
        }

        private void Browser_Load(object sender, EventArgs e)
        {
            webBrowser1.DocumentText = ReceiptPage();
        }

        private void webBrowser1_DocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs e)
        {
            webBrowser1.Print();
        }

        /// <summary>
        /// The merchant copy (with a signature line) and the customer copy, each as chosen, one
        /// to a printed page. Font size is in points; an empty setting leaves the default.
        /// </summary>
        public String ReceiptPage()
        {
            StringBuilder sb = new StringBuilder();
            sb.Append("<html><head><style>body { font-family: '" + Html(SFont) + "';");
            if (!String.IsNullOrEmpty(SFontSize))
                sb.Append(" font-size: " + Html(SFontSize) + "pt;");
            sb.Append(" } .copy { page-break-after: always; }</style></head><body>");
            if (Merchant) Copy(sb, "MERCHANT COPY", true);
            if (Customer) Copy(sb, "CUSTOMER COPY", false);
            sb.Append("</body></html>");
            return sb.ToString();
        }

        private void Copy(StringBuilder sb, String copy, bool signature)
        {
            sb.Append("<div class=\"copy\">");
            if (!String.IsNullOrEmpty(SLogo))
            {
                sb.Append("<img src=\"" + Html(SLogo) + "\"");
                if (!String.IsNullOrEmpty(sLogoHeight)) sb.Append(" height=\"" + Html(sLogoHeight) + "\"");
                if (!String.IsNullOrEmpty(sLogoWidth)) sb.Append(" width=\"" + Html(sLogoWidth) + "\"");
                sb.Append("/><br/>");
            }
            sb.Append("<p>" + Html(Company.Name) + "<br/>" + Html(Company.Address) + "<br/>" + Html(Company.City) + ", "
                + Html(Company.State) + " " + Html(Company.Zip) + "<br/>" + Html(Company.Phone) + "</p><table>");
            Row(sb, "Date", Transaction.TransDate);
            Row(sb, "Type", Transaction.TxnType);
            Row(sb, "Ref #", Transaction.TransID);
            Row(sb, "Auth Code", Transaction.AuthCode);
            Row(sb, "Card Holder", Transaction.CardHolder);
            Row(sb, "Description", Transaction.TransDesc);
            Row(sb, "Invoice", Transaction.Invoice);
            Row(sb, "Tax", Transaction.Tax);
            Row(sb, "Amount", Transaction.Amount);
            Row(sb, "Result", Transaction.Status);
            sb.Append("</table>");
            if (signature)
                sb.Append("<p><br/><br/>X______________________________</p>");
            sb.Append("<p>" + copy + "</p></div>");
        }

        private static void Row(StringBuilder sb, String name, String value)
        {
            sb.Append("<tr><td>" + name + ":</td><td>" + Html(value) + "</td></tr>");
        }

        private static String Html(String value)
        {
            return WebUtility.HtmlEncode(value);
        }
    }
}
