/*
 * Drives the program's transaction screens the way a merchant would and checks what each one
 * shows, stores and sends. Most tests hand their body to Shop.Run, so it runs on the one UI thread
 * that holds the main window, and all of them share one company database. Helpers such as Sale,
 * ProcessCheck and CheckWithMicr fill a screen, press Process and then pump messages with
 * Shop.WaitFor until the result panel or button shows. Assertions read the newest stored
 * transaction, so each test counts from the state before it rather than from fixed numbers. The
 * receipt test builds its page without the UI thread.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Xunit;

namespace JallaTor.Tests
{
    /// <summary>
    /// The transaction jobs run through their screens against the gateway stand-in, then the rules
    /// they rest on.
    /// </summary>
    public class TransactionTests
    {
        /// <summary>
        /// Passes the Luhn check. The declined case below changes only the last digit, so its Luhn
        /// check fails.
        /// </summary>
        private const String Visa = "4111111111111111";

        /// <summary>
        /// Opens a sale screen and types the subtotal one key at a time, so D1 D2 D5 D0 goes in as
        /// cents and gives 12.50. It then presses Process and blocks, while pumping messages, until
        /// the result panel is visible.
        /// </summary>
        private static SaleNew Sale(String command, String card, params Keys[] subtotal)
        {
            // Clears the company tax so that the stored amount equals the typed subtotal. Earlier
            // tests may have left a percentage or fixed tax in the shared database.
            Tax("", "");
            SaleNew sale = Shop.Open(new SaleNew { Command = command });
            Shop.Set(sale, "textCard", card);
            Shop.Set(sale, "textExp", "1230");
            Shop.Type(sale, "textSubtotal", subtotal);
            Shop.Click(sale, "btnProcess");
            Shop.WaitFor(() => Shop.Find<Panel>(sale, "panelResult").Visible);
            return sale;
        }

        /// <summary>
        /// Reads the next invoice number from the company settings. Shop starts it at 1001 with
        /// auto-increment on, but earlier tests have already moved it on.
        /// </summary>
        private static String Invoice()
        {
            return Shop.Main.getCompanyDB().getSetting(DBCompany.INVOICE);
        }

        /// <summary>
        /// The last column is how far the invoice number should move: 1 for each approval and 0 for
        /// the decline.
        /// </summary>
        [Theory]
        [InlineData("Sale", Visa, "Transaction Approved", "Approved", 1)]
        [InlineData("Sale", "4111111111111112", "Transaction Declined", "Declined", 0)]
        [InlineData("Auth", Visa, "Transaction Approved", "Approved", 1)]
        [InlineData("Credit", Visa, "Transaction Approved", "Approved", 1)]
        public void CardTransactionIsShownStoredAndMovesTheInvoiceOn(String command, String card, String shown, String status, int step)
        {
            Shop.Run(delegate
            {
                // Taken before the sale so the check is relative. The sale must store this number,
                // and the setting must end at invoice + step.
                long invoice = long.Parse(Invoice());
                SaleNew sale = Sale(command, card, Keys.D1, Keys.D2, Keys.D5, Keys.D0);

                Assert.Equal(shown, Shop.Text(sale, "lblTranResult"));
                DataRow t = Shop.LastTransaction();
                Assert.Equal(command, t["txnType"]);
                Assert.Equal(status, t["status"]);
                Assert.Equal("12.50", t["amount"]);
                Assert.Equal(card, t["cardNum"]);
                Assert.Equal(invoice.ToString(), t["invoice"]);
                Assert.Equal((invoice + step).ToString(), Invoice());
                sale.Close();
            });
        }

        [Fact]
        public void VoidOfASale()
        {
            Shop.Run(delegate
            {
                // Subtotal 5, 0, 0 as cents gives a 5.00 sale. Its gateway reference is then used
                // as the target of the void.
                Sale("Sale", Visa, Keys.D5, Keys.D0, Keys.D0).Close();
                String refNum = (String)Shop.LastTransaction()["transId"];

                // VoidForm is set up only through its properties. Command picks the job and RefNum
                // names the transaction it acts on.
                VoidForm form = Shop.Open(new VoidForm { Command = "Void", RefNum = refNum });
                Shop.Click(form, "btnProcess");
                // The wait ends only when btnProcess is visible again. The test treats that as the
                // sign that the gateway's reply has been handled and the result label set.
                Shop.WaitFor(() => Shop.Find<Button>(form, "btnProcess").Visible);

                Assert.StartsWith("Transaction Approved", Shop.Text(form, "lblResult"));
                DataRow t = Shop.LastTransaction();
                Assert.Equal("Void", t["txnType"]);
                Assert.Equal(refNum, t["transId"]);
                form.Close();
            });
        }

        /// <summary>
        /// A second capture of the same authorization is refused with an error code.
        /// </summary>
        [Fact]
        public void CaptureOfAnAuthorization()
        {
            Shop.Run(delegate
            {
                // Authorizes 20.00 (keys 2, 0, 0, 0 as cents). The capture below is for a smaller
                // amount, 18.75, and the stored row must carry that amount rather than the
                // authorized one.
                Sale("Auth", Visa, Keys.D2, Keys.D0, Keys.D0, Keys.D0).Close();
                String refNum = (String)Shop.LastTransaction()["transId"];

                VoidForm form = Shop.Open(new VoidForm { Command = "Capture", RefNum = refNum, Amount = "18.75" });
                Shop.Click(form, "btnProcess");
                Shop.WaitFor(() => Shop.Find<Button>(form, "btnProcess").Visible);
                Assert.StartsWith("Transaction Approved", Shop.Text(form, "lblResult"));
                DataRow t = Shop.LastTransaction();
                Assert.Equal("Capture", t["txnType"]);
                Assert.Equal(refNum, t["transId"]);
                Assert.Equal("18.75", t["amount"]);

                // Presses Process again on the same form with the same RefNum. The second capture
                // of one authorization must come back as an error.
                Shop.Click(form, "btnProcess");
                Shop.WaitFor(() => Shop.Find<Button>(form, "btnProcess").Visible);
                Assert.StartsWith("Transaction Error", Shop.Text(form, "lblResult"));
                form.Close();
            });
        }

        [Fact]
        public void PostAuthorization()
        {
            Shop.Run(delegate
            {
                // A post-authorization is typed in with an authorization code obtained elsewhere.
                // The row must keep that code and the amount exactly as typed, 42.00.
                PostAuthNew form = Shop.Open(new PostAuthNew());
                Shop.Set(form, "textCard", Visa);
                Shop.Set(form, "textExp", "1230");
                Shop.Set(form, "textAuthCode", "PH0NE1");
                Shop.Set(form, "textAmount", "42.00");
                Shop.Click(form, "btnProcess");
                Shop.WaitFor(() => Shop.Find<Button>(form, "btnProcess").Visible);

                Assert.StartsWith("Transaction Approved", Shop.Text(form, "lblResult"));
                DataRow t = Shop.LastTransaction();
                Assert.Equal("PostAuth", t["txnType"]);
                Assert.Equal("PH0NE1", t["authCode"]);
                Assert.Equal("42.00", t["amount"]);
                form.Close();
            });
        }

        /// <summary>
        /// The tax type "%" makes the tax a percentage of the subtotal. The tests use an empty type
        /// for a fixed amount and an empty tax for none.
        /// </summary>
        private static void Tax(String tax, String type)
        {
            Shop.Main.getCompanyDB().setSetting(DBCompany.COMPANYTAX, tax);
            Shop.Main.getCompanyDB().setSetting(DBCompany.COMPANYTAXTYPE, type);
        }

        /// <summary>
        /// Waits for two things: the result panel panel3 being visible and exactly one more stored
        /// transaction. The panel alone could still be showing the result of an earlier check on
        /// the same screen.
        /// </summary>
        private static void ProcessCheck(CheckForm check)
        {
            int before = Shop.TransactionCount();
            Shop.Set(check, "textHolder", "Pat Doe");
            Shop.Click(check, "btnProcess");
            Shop.WaitFor(() => Shop.Find<Panel>(check, "panel3").Visible && Shop.TransactionCount() == before + 1);
            Assert.Equal("Transaction Approved", Shop.Text(check, "lblTranResult"));
        }

        /// <summary>
        /// The keyboard-wedge MICR reader types check number, routing and account, each ended
        /// by 't'.
        /// </summary>
        [Fact]
        public void CheckByKeyboardMicrWithPercentageTax()
        {
            Shop.Run(delegate
            {
                // 8.25% of 12.34 is 1.01805, which rounds to 1.02, so the total is 12.34 + 1.02 =
                // 13.36, as asserted below.
                Tax("8.25", "%");
                CheckForm check = Shop.Open(new CheckForm());
                Shop.Click(check, "scanCheck");
                // The reader's characters are fed to the form's own KeyPress handler by
                // reflection, one at a time. This is the path a keyboard-wedge device takes after
                // scanCheck is pressed.
                MethodInfo press = typeof(CheckForm).GetMethod("CheckForm_KeyPress", BindingFlags.NonPublic | BindingFlags.Instance);
                // Check number 1001, then routing 021000021, then account 123456789, with 't'
                // between the fields as the summary above describes.
                foreach (char c in "1001t021000021t123456789")
                    press.Invoke(check, new object[] { check, new KeyPressEventArgs(c) });
                Shop.Type(check, "textSubtotal", Keys.D1, Keys.D2, Keys.D3, Keys.D4);
                ProcessCheck(check);

                DataRow t = Shop.LastTransaction();
                Assert.Equal("Check:Sale", t["txnType"]);
                Assert.Equal("13.36", t["amount"]);
                Assert.Equal("1.02", t["tax"]);
                Assert.Equal("Pat Doe", t["cardHolder"]);
                check.Close();
            });
        }

        /// <summary>
        /// Runs a body with the sandbox endpoint on a relay that hands each request on to the
        /// gateway stand-in and keeps it; returns the requests.
        /// </summary>
        private static List<String> Sent(Action body)
        {
            // The settings object is process-wide, so the original sandbox URL is saved here and
            // restored in the finally. Later tests, and the relay's own forwarding, rely on that
            // original URL.
            CyvaDex.com.jallator.www.My.MySettings settings = CyvaDex.com.jallator.www.My.MySettings.Default;
            String sandbox = settings.CyvaDex_com_jallator_www_jallatorSandbox;
            List<String> sent = new List<String>();
            HttpListener relay = new HttpListener();
            relay.Prefixes.Add("http://127.0.0.1:8734/");
            relay.Start();
            new System.Threading.Thread(delegate()
            {
                try
                {
                    while (true)
                    {
                        // GetContext blocks until a request arrives. Once relay.Close runs, it
                        // throws one of the two caught exceptions, which ends this background
                        // thread quietly.
                        HttpListenerContext c = relay.GetContext();
                        String request = new StreamReader(c.Request.InputStream).ReadToEnd();
                        // Locked because the thread that ran body reads the list after Sent
                        // returns.
                        lock (sent) sent.Add(request);
                        using (WebClient gateway = new WebClient())
                        {
                            gateway.Headers["Content-Type"] = c.Request.ContentType;
                            byte[] reply = gateway.UploadData(sandbox, Encoding.UTF8.GetBytes(request));
                            c.Response.ContentType = gateway.ResponseHeaders["Content-Type"];
                            c.Response.OutputStream.Write(reply, 0, reply.Length);
                        }
                        c.Response.Close();
                    }
                }
                catch (HttpListenerException) { }
                catch (ObjectDisposedException) { }
            }) { IsBackground = true }.Start();
            // Every gateway call made during body now goes to the relay. The /sandbox path is
            // accepted because the listener prefix covers the whole root.
            settings["CyvaDex_com_jallator_www_jallatorSandbox"] = "http://127.0.0.1:8734/sandbox";
            try
            {
                body();
            }
            finally
            {
                // Restored before the relay is closed, so no later call is left pointing at a port
                // that no longer listens.
                settings["CyvaDex_com_jallator_www_jallatorSandbox"] = sandbox;
                relay.Close();
            }
            return sent;
        }

        /// <summary>
        /// Reset sets the account type and format lists back; a scanned check goes out with the
        /// chosen ones and its MICR line, and a check typed in after New sends no MICR line of the
        /// earlier one.
        /// </summary>
        [Fact]
        public void CheckByScannerWithFixedTaxThenATypedOne()
        {
            // A fresh folder per run, deleted in the finally, so that files from another run
            // cannot feed this scan.
            String dir = Path.Combine(Path.GetTempPath(), "check-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            // The scan is expected to yield account 987654321 and check 2002 from this file, as
            // the asserts below check, and sent[0] must carry the raw line as it stands.
            File.WriteAllText(Path.Combine(dir, "micr.txt"), "MICRRaw=t021000021t 987654321o 2002\nMICRTransit=021000021\nMICRAcct=987654321\nMICRSerNum=2002\n");
            using (Bitmap front = new Bitmap(200, 90))
                front.Save(Path.Combine(dir, "front.tif"), ImageFormat.Tiff);
            // Set before Shop.Run because the scan happens on the UI thread. It is cleared in the
            // finally so that other check tests scan with no folder.
            Environment.SetEnvironmentVariable("MTXMLMCR_CHECK_DIR", dir);
            Shop.Run(delegate
            {
                Tax("1.50", "");
                // Naming a scanner makes scanCheck take the scanner path instead of keyboard
                // entry. It is reset to "" afterwards because the main window is shared with every
                // later test.
                Shop.Main.MyCheckScanner.CheckScannerName = "MICR Scanner";
                try
                {
                    List<String> sent = Sent(delegate
                    {
                        CheckForm check = Shop.Open(new CheckForm());
                        ComboBox type = Shop.Find<ComboBox>(check, "comboBox1"), format = Shop.Find<ComboBox>(check, "comboBox2");
                        type.SelectedItem = "Savings";
                        format.SelectedItem = "PPD";
                        // Reset must bring both lists back to their first entries, Checking and
                        // -Default-. The choices are then made again so that the scanned check
                        // goes out as Savings/PPD.
                        Shop.Click(check, "btnReset");
                        Assert.Equal("Checking", type.Text);
                        Assert.Equal("-Default-", format.Text);
                        type.SelectedItem = "Savings";
                        format.SelectedItem = "PPD";
                        Shop.Click(check, "scanCheck");
                        // The scan finishes asynchronously, so the test pumps messages until the
                        // routing box is filled.
                        Shop.WaitFor(() => Shop.Text(check, "textRouting") != "");

                        Assert.Equal("987654321", Shop.Text(check, "textAccount"));
                        Assert.Equal("2002", Shop.Text(check, "textCheck"));
                        Assert.NotNull(Shop.Find<PictureBox>(check, "checkFrontImg").Image);
                        Shop.Type(check, "textSubtotal", Keys.D1, Keys.D0, Keys.D0, Keys.D0);
                        ProcessCheck(check);

                        DataRow t = Shop.LastTransaction();
                        // Fixed tax: 10.00 + 1.50 = 11.50.
                        Assert.Equal("11.50", t["amount"]);
                        Assert.Equal("1.50", t["tax"]);

                        // Deleted before New so that nothing could refill MICR data from the
                        // scanner. Any 987654321 in the second request could then only come from
                        // state kept by the form.
                        File.Delete(Path.Combine(dir, "micr.txt"));
                        Shop.Click(check, "btnNew");
                        Shop.Set(check, "textRouting", "021000021");
                        Shop.Set(check, "textAccount", "123456789");
                        Shop.Type(check, "textSubtotal", Keys.D1, Keys.D0, Keys.D0);
                        ProcessCheck(check);
                        check.Close();
                    });

                    // Exactly one request per processed check; Reset and New send nothing.
                    Assert.Equal(2, sent.Count);
                    Assert.Contains(">Savings</AccountType>", sent[0]);
                    Assert.Contains(">PPD</CheckFormat>", sent[0]);
                    Assert.Contains("t021000021t 987654321o 2002</MICR>", sent[0]);
                    Assert.Contains(">Checking</AccountType>", sent[1]);
                    // The typed check uses account 123456789, so no field of it may carry the
                    // scanned account.
                    Assert.DoesNotContain("987654321", sent[1]);
                }
                finally
                {
                    Shop.Main.MyCheckScanner.CheckScannerName = "";
                    Environment.SetEnvironmentVariable("MTXMLMCR_CHECK_DIR", null);
                    Directory.Delete(dir, true);
                }
            });
        }

        /// <summary>
        /// Both arrow handlers are toggles. Calling this once collapses details and notes, and
        /// calling it again expands them.
        /// </summary>
        private static void Collapse(CheckForm check)
        {
            foreach (String arrow in new String[] { "pictureBox2_Click", "pictNotes_Click" })
                typeof(CheckForm).GetMethod(arrow, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(check, new object[] { check, EventArgs.Empty });
        }

        /// <summary>
        /// Typed routing and account numbers and a 1.00 subtotal, which is enough to process a
        /// check without scanning.
        /// </summary>
        private static CheckForm CheckWithMicr()
        {
            CheckForm check = Shop.Open(new CheckForm());
            Shop.Set(check, "textRouting", "021000021");
            Shop.Set(check, "textAccount", "123456789");
            Shop.Type(check, "textSubtotal", Keys.D1, Keys.D0, Keys.D0);
            return check;
        }

        /// <summary>
        /// Whether a user sees the panel over the middle of the sub-total box: the screen's pixel
        /// there has the panel's colour once the screen is painted.
        /// </summary>
        private static bool Covers(CheckForm check, String panel)
        {
            // Takes the middle of the subtotal box in screen coordinates. The check reads what is
            // actually drawn there, not the controls' visibility or Z-order.
            Control box = Shop.Find<Control>(check, "textSubtotal");
            Point middle = box.PointToScreen(new Point(box.Width / 2, box.Height / 2));
            // Repaints and drains the message queue first. Otherwise the copied pixel could be
            // from before the panel was shown.
            check.Refresh();
            Application.DoEvents();
            using (Bitmap seen = new Bitmap(1, 1))
            {
                using (Graphics g = Graphics.FromImage(seen))
                    g.CopyFromScreen(middle, Point.Empty, seen.Size);
                // Compares one pixel's ARGB with the panel's BackColor. A true result needs the
                // window to be on screen and not hidden by any other window.
                return seen.GetPixel(0, 0).ToArgb() == Shop.Find<Panel>(check, panel).BackColor.ToArgb();
            }
        }

        /// <summary>
        /// A routing number that fails its check digit is declined, shown with the gateway's
        /// message and stored. The scanning panel and the result cover the entry fields, also with
        /// no tax, when the screen opens with an empty total (the case where fields stood on them).
        /// The next check, whose gateway can't be reached, shows an error, not the earlier result.
        /// </summary>
        [Fact]
        public void CheckDeclined()
        {
            Shop.Run(delegate
            {
                // No tax, so the screen opens with an empty total, which is the layout case the
                // summary describes.
                Tax("", "");
                CheckForm check = CheckWithMicr();
                Shop.Click(check, "scanCheck");
                Assert.True(Covers(check, "checkProcessPanel"), "The scanning panel is under the entry fields");
                Shop.Click(check, "button1");
                // 021000022 breaks the ABA check digit. With weights 3, 7, 1 repeated, 021000021
                // sums to 30, a multiple of 10, while 021000022 sums to 31.
                Shop.Set(check, "textRouting", "021000022");
                int before = Shop.TransactionCount();
                Shop.Set(check, "textHolder", "Pat Doe");
                Shop.Click(check, "btnProcess");
                Shop.WaitFor(() => Shop.Find<Panel>(check, "panel3").Visible && Shop.TransactionCount() == before + 1);
                Assert.True(Covers(check, "panel3"), "The result is under the entry fields");
                Assert.Equal("Transaction Declined", Shop.Text(check, "lblTranResult"));
                Assert.Equal("Check declined", Shop.Text(check, "lblTranStatus"));
                Assert.Equal("Declined", Shop.LastTransaction()["status"]);

                Shop.Click(check, "btnNew");
                Shop.Set(check, "textRouting", "021000021");
                Shop.Set(check, "textAccount", "123456789");
                Shop.Type(check, "textSubtotal", Keys.D1, Keys.D0, Keys.D0);
                Shop.Set(check, "textHolder", "Pat Doe");
                CyvaDex.com.jallator.www.My.MySettings settings = CyvaDex.com.jallator.www.My.MySettings.Default;
                String sandbox = settings.CyvaDex_com_jallator_www_jallatorSandbox;
                // Port 1 on the local host is expected to refuse the connection. That makes the
                // call fail, which is the error case under test; the setting is restored in the
                // finally even if the wait times out.
                settings["CyvaDex_com_jallator_www_jallatorSandbox"] = "http://127.0.0.1:1/sandbox";
                try
                {
                    Shop.Click(check, "btnProcess");
                    Shop.WaitFor(() => Shop.Find<Panel>(check, "panel3").Visible);
                }
                finally
                {
                    settings["CyvaDex_com_jallator_www_jallatorSandbox"] = sandbox;
                }
                // Must read Error and not the Declined text left from the previous check on this
                // screen.
                Assert.Equal("Transaction Error", Shop.Text(check, "lblTranResult"));
                check.Close();
            });
        }

        /// <summary>
        /// The arrows collapse (then expand) details and notes; a processed check keeps the
        /// layout for New and for the next check screen.
        /// </summary>
        [Fact]
        public void CollapsedSectionsAreKeptThroughNewAndForTheNextCheck()
        {
            Shop.Run(delegate
            {
                Tax("", "");
                CheckForm check = CheckWithMicr();
                // Saved before collapsing so that the last screen can be compared against the
                // default layout.
                Size expanded = check.Size;
                Collapse(check);
                Size collapsed = check.Size;
                ProcessCheck(check);
                Shop.Click(check, "btnNew");
                Assert.Equal(collapsed, check.Size);
                check.Close();

                check = CheckWithMicr();
                Assert.Equal(collapsed, check.Size);
                // The second screen opens already collapsed, with panel4 hidden, because the
                // processed first check kept the layout.
                Assert.False(Shop.Find<Panel>(check, "panel4").Visible);
                // Toggles the sections back open. Processing then stores the expanded layout, so
                // the third screen must open at the original size.
                Collapse(check);
                ProcessCheck(check);
                check.Close();

                check = Shop.Open(new CheckForm());
                Assert.Equal(expanded, check.Size);
                check.Close();
            });
        }

        [Fact]
        public void ReceiptIsEmailedOnceAnAddressIsGiven()
        {
            Shop.Run(delegate
            {
                SaleNew sale = Sale("Sale", Visa, Keys.D9, Keys.D9);
                String refNum = (String)Shop.LastTransaction()["transId"];
                String mail = Path.Combine(GatewayStandIn.Outbox, "sandbox-" + refNum + ".eml");
                // OK without an address is answered by a message, and the dialog stays open for one.
                bool asked = false, clicking = false;
                // A WinForms timer ticks on this UI thread, including while btnEmail's dialogs run
                // their own message loops. That is why it can answer them while Click has not yet
                // returned.
                Timer answer = new Timer { Interval = 100 };
                answer.Tick += delegate
                {
                    // The newest open form is the one that waits for an answer.
                    Form f = Application.OpenForms[Application.OpenForms.Count - 1];
                    // The first EmailForm tick presses OK with no address, which brings up the
                    // message. The later tick that finds the EmailForm again fills in the address
                    // first. The clicking flag stops a second OK being queued before the first has
                    // run.
                    if (f is EmailForm && !clicking)
                    {
                        if (asked) Shop.Set(f, "textEmail", "pat@example.com");
                        asked = clicking = true;
                        // Clicked after this tick, so the timer goes on under the message.
                        f.BeginInvoke((MethodInvoker)delegate { Shop.Click(f, "btnOK"); clicking = false; });
                    }
                    else if (f.GetType().Name == "MessageBoxForm")
                        f.Controls.OfType<Button>().First().PerformClick(); // its OK, as the user presses it
                };
                answer.Start();
                Shop.Click(sale, "btnEmail");
                // Click returns only after the dialogs close, so by this point the mail has been
                // sent and the file can be read.
                answer.Stop();

                Assert.StartsWith("To: pat@example.com", File.ReadAllText(mail));
                sale.Close();
            });
        }

        /// <summary>
        /// Track 1 gives the holder as SURNAME/GIVEN, so DOE/JOHN becomes "JOHN DOE", and the
        /// expiration as YYMM, so 2512 becomes 1225. The second case has track 2 only, which has no
        /// name, so the holder stays empty and 2603 becomes 0326.
        /// </summary>
        [Theory]
        [InlineData("%B4111111111111111^DOE/JOHN^2512101000000000?;4111111111111111=25121010000000000?", "4111111111111111", "JOHN DOE", "1225")]
        [InlineData(";5500000000000004=2603101000000000?", "5500000000000004", "", "0326")]
        public void SwipeFillsCardHolderAndExpiration(String track, String card, String holder, String expiration)
        {
            Shop.Run(delegate
            {
                SaleNew sale = Shop.Open(new SaleNew { Command = "Sale" });
                sale.Swipe(track);

                Assert.Equal(card, Shop.Text(sale, "textCard"));
                Assert.Equal(expiration, Shop.Text(sale, "textExp"));
                Assert.Equal(holder, Shop.Text(sale, "textHolder"));
                sale.Close();
            });
        }

        /// <summary>
        /// Digits from the top row or the numpad go in as cents; Backspace and Delete take the last
        /// one back.
        /// </summary>
        [Fact]
        public void AmountIsTypedAsCents()
        {
            Shop.Run(delegate
            {
                // Cleared so that the total below is just subtotal plus the typed tax.
                Tax("", "");
                SaleNew sale = Shop.Open(new SaleNew { Command = "Sale" });
                Shop.Type(sale, "textSubtotal", Keys.D5);
                Assert.Equal("0.05", Shop.Text(sale, "textSubtotal"));
                // Each digit shifts the amount left by one: 5 becomes 51, then 512, then 5123,
                // shown as 51.23. The A key is ignored, and NumPad1 counts like D1.
                Shop.Type(sale, "textSubtotal", Keys.NumPad1, Keys.D2, Keys.A, Keys.D3);
                Assert.Equal("51.23", Shop.Text(sale, "textSubtotal"));
                // Backspace and Delete each drop the last digit: 5123, then 512, then 51, shown as
                // 0.51.
                Shop.Type(sale, "textSubtotal", Keys.Back, Keys.Delete);
                Assert.Equal("0.51", Shop.Text(sale, "textSubtotal"));
                // The tax box takes cents the same way, so 4, 0 gives 0.40, and the total is 0.51
                // + 0.40 = $0.91.
                Shop.Type(sale, "textTax", Keys.D4, Keys.D0);
                Assert.Equal("$0.91", Shop.Text(sale, "labelTotal"));
                // 51, then 5, then no digits left. The box is then empty rather than 0.00.
                Shop.Type(sale, "textSubtotal", Keys.Back, Keys.Back);
                Assert.Equal("", Shop.Text(sale, "textSubtotal"));
                sale.Close();
            });
        }

        [Fact]
        public void PercentageTaxFollowsTheSubtotal()
        {
            Shop.Run(delegate
            {
                // With a percentage tax the tax box is filled from the subtotal: 0.00 while empty,
                // then 1.02 for 12.34.
                Tax("8.25", "%");
                SaleNew sale = Shop.Open(new SaleNew { Command = "Sale" });
                Assert.Equal("0.00", Shop.Text(sale, "textTax"));
                Shop.Type(sale, "textSubtotal", Keys.D1, Keys.D2, Keys.D3, Keys.D4);
                Assert.Equal("1.02", Shop.Text(sale, "textTax"));
                Assert.Equal("$13.36", Shop.Text(sale, "labelTotal"));
                sale.Close();
            });
        }

        [Fact]
        public void FullPageReceiptHoldsTheChosenCopiesFontAndLogo()
        {
            // Builds the receipt HTML straight from a Browser object without Shop.Run. No window
            // or gateway is involved.
            Browser page = new Browser();
            page.Company = new Company { Name = "Corner Shop & Co", City = "Springfield" };
            // A fixed transaction gives the page predictable values; its amount, 13.36, is what
            // the page must show.
            page.Transaction = new Transaction("1042", "13.36", "001042", "", "", "1", Visa, "Pat Doe", "", "", "0", "Approved", "1001", "", "", "Approved", "1.02", "", "1/2/2026 3:04:05 PM", "", "Sale", "merchant");
            page.Customer = true;
            page.SFont = "Arial";
            page.SFontSize = "12";
            page.SLogo = "http://127.0.0.1/logo.png";
            page.sLogoHeight = "40";

            String html = page.ReceiptPage();

            Assert.Contains("font-family: 'Arial'; font-size: 12pt;", html);
            Assert.Contains("<img src=\"http://127.0.0.1/logo.png\" height=\"40\"/>", html);
            // The ampersand in the company name must come out HTML-escaped.
            Assert.Contains("Corner Shop &amp; Co", html);
            Assert.Contains("<td>Amount:</td><td>13.36</td>", html);
            // Customer is set, so only the customer copy is printed, and it has no signature line.
            Assert.Contains("CUSTOMER COPY", html);
            Assert.DoesNotContain("MERCHANT COPY", html);
            Assert.DoesNotContain("X____", html);
        }
    }
}
