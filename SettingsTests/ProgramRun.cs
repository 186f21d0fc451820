/*
 * Gives each settings test its own temporary folder, seeded company data and a logged-in
 * administrator. Jobs run on one STA thread that is started once and shared by all tests, so the
 * assembly attribute makes the tests run one at a time. Run builds a MainForm on that thread,
 * waits for the update check, runs the job, then logs out and closes the form. Meanwhile the test
 * thread waits up to a minute and rethrows the first failure. When must be armed before the click
 * that opens a modal dialog.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace JallaTor.Tests
{
    /// <summary>
    /// Runs a job in the program as its user would: MainForm on one STA thread, over fresh
    /// databases in a temporary folder, logged in as the administrator of "Corner Shop".
    /// </summary>
    public class ProgramRun : IDisposable
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own folder; the GUID in
        /// "N" form keeps the name unique.
        /// </summary>
        protected string home = Path.Combine(Path.GetTempPath(), "settings-" + Guid.NewGuid().ToString("N"));
        protected DBCenter mainDB;
        protected DBCompany companyDB;
        private Exception failure;

        public ProgramRun()
        {
            // Environment variables are process-wide; the printer test later reads its receipt
            // from home/printer.
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", home);
            Environment.SetEnvironmentVariable("STARIO_OUTPUT_DIR", Path.Combine(home, "printer"));
            // Cleared so that a deployment file set by an earlier test does not change the version
            // or update check of this one.
            Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", null);
            mainDB = new DBCenter();
            mainDB.AddCompany("Corner Shop", "merchant", "yes");
            // The company must exist before its ID can be looked up. MERCHANTDB and ISLOGGED
            // "true" make MainForm start as this company's logged-in administrator.
            mainDB.setSetting(DBCenter.MERCHANTDB, mainDB.getCompanyID("Corner Shop"));
            mainDB.setSetting(DBCenter.COMPANYNAME, "Corner Shop");
            mainDB.setSetting(DBCenter.PRIVILEGE, "Administrator");
            mainDB.setSetting(DBCenter.ISLOGGED, "true");
            companyDB = new DBCompany(mainDB.getCompanyID("Corner Shop"));
            companyDB.Initialize();
            companyDB.setSetting(DBCompany.COMPANYNAME, "Corner Shop");
        }

        public void Dispose()
        {
            Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", null);
            // Only an IOException, such as a file still held open, is ignored; the folder is then
            // left behind.
            try { Directory.Delete(home, true); } catch (IOException) { }
        }

        /// <summary>
        /// WinForms on Mono wants one UI thread: every job runs on this one, in its message loop.
        /// </summary>
        private static Control ui = StartUi();

        /// <summary>
        /// Returns a control created on the new thread, so BeginInvoke on it runs work there. The
        /// finally block sets the ready signal on success and failure alike. A creation error is
        /// rethrown on the caller with the DISPLAY value. Only a successful start goes on into
        /// Application.Run.
        /// </summary>
        private static Control StartUi()
        {
            Control control = null;
            Exception error = null;
            ManualResetEvent ready = new ManualResetEvent(false);
            Thread thread = new Thread(() =>
            {
                try
                {
                    control = new Control();
                    control.CreateControl();
                }
                catch (Exception ex)
                {
                    // The test host swallows an exception on this thread, so it is handed on.
                    error = ex;
                    return;
                }
                finally
                {
                    ready.Set();
                }
                Application.Run();
            });
            // A background thread does not keep the test process alive once the tests end.
            thread.IsBackground = true;
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            if (!ready.WaitOne(60000))
                throw new TimeoutException("the UI thread did not start");
            if (error != null)
                throw new InvalidOperationException("WinForms could not start on DISPLAY=" + Environment.GetEnvironmentVariable("DISPLAY"), error);
            return control;
        }

        protected void Run(Action<MainForm> job)
        {
            ManualResetEvent done = new ManualResetEvent(false);
            ui.BeginInvoke((MethodInvoker)(() =>
            {
                MainForm frm = new MainForm();
                try
                {
                    frm.Show();
                    WaitForUpdateCheck(frm);
                    job(frm);
                }
                catch (Exception ex)
                {
                    // Only the first failure is kept, so an error already recorded by a When
                    // handler is not replaced by a later one from the job.
                    if (failure == null)
                        failure = ex;
                }
                finally
                {
                    // Logged out first, so closing does not ask.
                    mainDB.setSetting(DBCenter.ISLOGGED, "false");
                    frm.Close();
                    // Set in finally so the waiting test thread wakes even when the job throws.
                    done.Set();
                }
            }));
            Assert.True(done.WaitOne(60000), "the job did not finish");
            // Rethrown with its original stack trace, on the test thread where xUnit reports it.
            if (failure != null)
                ExceptionDispatchInfo.Capture(failure).Throw();
        }

        /// <summary>
        /// The login starts an update check in the background; the jobs start after it.
        /// </summary>
        private static void WaitForUpdateCheck(MainForm frm)
        {
            System.ComponentModel.BackgroundWorker worker = (System.ComponentModel.BackgroundWorker)Field(frm, "backgroundWorker1");
            // The worker's completion is posted back to this UI thread, so the loop pumps
            // messages; without DoEvents IsBusy would not clear.
            while (worker.IsBusy)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
        }

        protected static object Field(object o, string name)
        {
            // If the name is not a field of the object's runtime type, GetField returns null and
            // the call throws.
            return o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(o);
        }

        protected static void Click(MainForm frm, string item)
        {
            ((ToolStripItem)Field(frm, item)).PerformClick();
        }

        protected static T Find<T>(Control parent, string name) where T : Control
        {
            // Searches all descendants; Single throws unless exactly one control has the name.
            return (T)parent.Controls.Find(name, true).Single();
        }

        protected static void Press(Form form, string button)
        {
            Find<Button>(form, button).PerformClick();
        }

        protected static Transaction Sample(string transId, string amount)
        {
            return new Transaction(transId, amount, "AUTH9", "", "", "", "", "Pat Doe", "", "", "", "", "INV7", "", "", "Approved", "1.00", "", "1/2/2026 3:04:05 PM", "", "Check", "clerk");
        }

        /// <summary>
        /// Handles the next dialog of type T when it shows; the handler must close it.
        /// </summary>
        protected void When<T>(Action<T> handle) where T : Form
        {
            // A WinForms timer ticks on the UI thread, also inside a modal dialog's message loop,
            // so it finds the dialog after the click that showed it. It must be armed before that
            // click, because the click returns only when the dialog closes.
            System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer();
            timer.Interval = 50;
            timer.Tick += (s, e) =>
            {
                T dialog = Application.OpenForms.OfType<T>().FirstOrDefault(f => f.Visible);
                if (dialog == null)
                    return;
                // Stopped and disposed before the handler runs, so each call handles a single
                // dialog.
                timer.Stop();
                timer.Dispose();
                try
                {
                    handle(dialog);
                }
                catch (Exception ex)
                {
                    failure = ex;
                    // Closing the dialog lets the modal call in the job return, so Run still
                    // finishes and reports the error.
                    dialog.Close();
                }
            };
            timer.Start();
        }
    }
}
