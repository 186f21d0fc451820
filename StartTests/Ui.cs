using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace JallaTor.Tests
{
    /// <summary>
    /// Runs a test body on one STA thread with an empty data folder, and answers the dialogs it
    /// opens, in the order given, from a timer.
    /// </summary>
    static class Ui
    {
        private static Queue<KeyValuePair<string, Action<Form>>> steps = new Queue<KeyValuePair<string, Action<Form>>>();

        /// <summary>
        /// Points the endpoints at the gateway stand-in, starts it when nothing answers, and keeps
        /// Mono's LocalMachine registry in a temporary folder.
        /// </summary>
        static Ui()
        {
            GatewayStandIn.Use();
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Temp());
        }

        private static string Temp()
        {
            return Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        }

        /// <summary>
        /// All bodies run on this one thread: Mono's WinForms posts (BackgroundWorker completion)
        /// to the first thread that used it.
        /// </summary>
        private static BlockingCollection<Action> bodies = new BlockingCollection<Action>();
        private static Thread thread;

        public static void Run(Action body)
        {
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Temp());
            steps.Clear();
            if (thread == null)
            {
                thread = new Thread(() =>
                {
                    foreach (Action b in bodies.GetConsumingEnumerable())
                        b();
                });
                thread.IsBackground = true;
                thread.SetApartmentState(ApartmentState.STA);
                thread.Start();
            }
            Exception error = null;
            ManualResetEvent done = new ManualResetEvent(false);
            bodies.Add(() =>
            {
                System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer();
                timer.Interval = 50;
                timer.Tick += Tick;
                timer.Start();
                try
                {
                    body();
                }
                catch (Exception ex)
                {
                    error = ex;
                }
                timer.Dispose();
                done.Set();
            });
            if (!done.WaitOne(60000))
                throw new TimeoutException("Still waiting for " + (steps.Count > 0 ? steps.Peek().Key : "the body"));
            if (error != null)
                throw error;
            if (steps.Count > 0)
                throw new Exception(steps.Peek().Key + " was never shown");
        }

        /// <summary>
        /// When a form of this type (MessageBoxForm for a MessageBox) is shown, act on it.
        /// </summary>
        public static void When(string formType, Action<Form> act)
        {
            steps.Enqueue(new KeyValuePair<string, Action<Form>>(formType, act));
        }

        private static void Tick(object sender, EventArgs e)
        {
            if (steps.Count == 0)
                return;
            Form form = Application.OpenForms.Cast<Form>().LastOrDefault(f => f.GetType().Name == steps.Peek().Key && f.Visible);
            if (form == null)
                return;
            // Posted, so that a dialog the action opens does not run inside this handler (Mono
            // does not tick a timer again while its handler runs).
            Action<Form> act = steps.Dequeue().Value;
            form.BeginInvoke(new Action(() => act(form)));
        }

        public static T Get<T>(Control form, string name) where T : Control
        {
            return (T)form.Controls.Find(name, true)[0];
        }

        public static void Type(Control form, string name, string text)
        {
            Get<TextBox>(form, name).Text = text;
        }

        public static void Click(Control form, string name)
        {
            Get<Button>(form, name).PerformClick();
        }

        /// <summary>
        /// A menu item or toolbar button of the main window.
        /// </summary>
        public static ToolStripItem Item(MainForm main, string name)
        {
            return (ToolStripItem)typeof(MainForm).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(main);
        }
    }
}
