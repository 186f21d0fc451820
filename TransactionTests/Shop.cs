using System;
using System.Collections.Concurrent;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace JallaTor.Tests
{
    /// <summary>
    /// The program as a merchant runs it: a logged-in administrator of a sandbox company whose
    /// merchant key and PIN are the gateway stand-in's (stubs/Gateway/merchants.txt), its data in
    /// a temporary folder, and the main window open on one UI thread that every test uses.
    /// </summary>
    public static class Shop
    {
        public static MainForm Main;
        private static BlockingCollection<Action> work = new BlockingCollection<Action>();
        private static Thread ui;

        private static void Start()
        {
            String data = Path.Combine(Path.GetTempPath(), "transactiontests-" + Guid.NewGuid().ToString("N"));
            Environment.SetEnvironmentVariable("HOME", data);
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(data, ".local", "share"));
            AppDomain.CurrentDomain.DomainUnload += delegate { Directory.Delete(data, true); };
            GatewayStandIn.Use();

            ui = new Thread(delegate() { foreach (Action a in work.GetConsumingEnumerable()) a(); });
            ui.SetApartmentState(ApartmentState.STA);
            ui.IsBackground = true;
            ui.Start();

            String[] merchant = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "merchants.txt"))
                .Select(l => l.Split(new char[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries))
                .First(f => f.Length == 3 && f[0] == "sandbox");
            Post(delegate
            {
                DBCenter db = new DBCenter();
                db.AddCompany("Corner Shop", "merchant", "yes");
                String id = db.getCompanyID("Corner Shop");
                db.setSetting(DBCenter.MERCHANTDB, id);
                db.setSetting(DBCenter.COMPANYNAME, "Corner Shop");
                db.setSetting(DBCenter.ISLOGGED, "true");
                db.setSetting(DBCenter.PRIVILEGE, "Administrator");
                db.setSetting(DBCenter.USER, "clerk");
                db.setSetting(DBCenter.SANDBOX, "true");
                DBCompany company = new DBCompany(id);
                company.Initialize();
                company.setSetting(DBCompany.USERNAME, "merchant");
                company.setSetting(DBCompany.SOURCEKEY, merchant[1]);
                company.setSetting(DBCompany.SOURCEPIN, merchant[2]);
                company.setSetting(DBCompany.INCINVOICE, "true");
                company.setSetting(DBCompany.INVOICE, "1001");
                Main = new MainForm();
                Main.Show();
            });
        }

        /// <summary>
        /// Runs a test body on the UI thread, the first one after starting the program; a body
        /// that does not finish in a minute fails.
        /// </summary>
        public static void Run(Action body)
        {
            if (ui == null) Start();
            Post(body);
        }

        private static void Post(Action body)
        {
            Exception error = null;
            ManualResetEventSlim done = new ManualResetEventSlim();
            work.Add(delegate
            {
                try { body(); }
                catch (Exception e) { error = e; }
                finally { done.Set(); }
            });
            if (!done.Wait(TimeSpan.FromMinutes(1))) throw new TimeoutException("The UI thread did not finish");
            if (error != null) ExceptionDispatchInfo.Capture(error).Throw();
        }

        /// <summary>
        /// Pumps the UI thread's messages until the condition holds, for at most 20 seconds.
        /// </summary>
        public static void WaitFor(Func<bool> condition)
        {
            DateTime end = DateTime.Now.AddSeconds(20);
            while (!condition())
            {
                if (DateTime.Now > end) throw new TimeoutException("Condition not met in time");
                Application.DoEvents();
                Thread.Sleep(10);
            }
        }

        /// <summary>
        /// Opens a screen as the main window does: an MDI child of it.
        /// </summary>
        public static T Open<T>(T form) where T : Form
        {
            form.MdiParent = Main;
            form.Show();
            return form;
        }

        public static T Find<T>(Control form, String name) where T : Control
        {
            return (T)form.Controls.Find(name, true)[0];
        }

        public static String Text(Control form, String name)
        {
            return Find<Control>(form, name).Text;
        }

        public static void Set(Control form, String name, String text)
        {
            Find<Control>(form, name).Text = text;
        }

        public static void Click(Control form, String name)
        {
            Find<Button>(form, name).PerformClick();
        }

        /// <summary>
        /// Types keys into a screen's amount box through its KeyDown handler, as the keyboard does.
        /// </summary>
        public static void Type(Form form, String box, params Keys[] keys)
        {
            MethodInfo handler = form.GetType().GetMethod(box + "_KeyDown", BindingFlags.NonPublic | BindingFlags.Instance);
            foreach (Keys k in keys)
                handler.Invoke(form, new object[] { Find<Control>(form, box), new KeyEventArgs(k) });
        }

        public static DataRow LastTransaction()
        {
            DataTable t = Main.getCompanyDB().GetTransactions();
            return t.Rows[t.Rows.Count - 1];
        }

        public static int TransactionCount()
        {
            return Main.getCompanyDB().GetTransactions().Rows.Count;
        }
    }
}
