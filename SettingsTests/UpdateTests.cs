/*
 * Tests the Help menu's update check with and without a deployment file, and the update dialog's
 * OK button on its own.
 */
using System;
using System.IO;
using System.Windows.Forms;
using Xunit;

namespace JallaTor.Tests
{
    /// <summary>
    /// The update check run from the Help menu. A required update, and an optional one agreed to,
    /// show a message and restart the program, so those paths are not run here.
    /// </summary>
    public class UpdateTests : ProgramRun
    {
        [Fact]
        public void NotDeployedShowsNothing()
        {
            Run(frm =>
            {
                bool shown = false;
                When<Update>(f => { shown = true; Press(f, "btnCancel"); });
                Click(frm, "checkForUpdateToolStripMenuItem");

                // The constructor cleared the deployment variable, so no dialog appears and no
                // newer version is known.
                Assert.False(shown);
                Assert.Equal(typeof(MainForm).Assembly.GetName().Version, frm.CurrentVersion);
                Assert.Null(frm.AvailableVersion);
            });
        }

        [Fact]
        public void NewerOptionalVersionIsOfferedAndCancelKeepsTheCurrentOne()
        {
            string deployment = Path.Combine(home, "deployment");
            File.WriteAllText(deployment, "current=1.0.0.0\navailable=1.1.0.0\nrequired=false\n");
            Run(frm =>
            {
                // Set inside the job, after Run has waited for the login's update check, so only
                // the menu check sees the file.
                Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", deployment);
                string offered = null;
                When<Update>(f =>
                {
                    offered = Find<Label>(f, "labelCurrent").Text + "; " + Find<Label>(f, "labelAvailable").Text;
                    Press(f, "btnCancel");
                });
                Click(frm, "checkForUpdateToolStripMenuItem");

                Assert.Equal("Current version: 1.0.0.0; Available version: 1.1.0.0", offered);
            });

            // Cancel leaves the file's current version untouched.
            Assert.Contains("current=1.0.0.0", File.ReadAllText(deployment));
        }

        [Fact]
        public void UpdateDialogOkAgreesToTheUpdate()
        {
            Run(frm =>
            {
                frm.CurrentVersion = new Version(1, 0, 0, 0);
                frm.AvailableVersion = new Version(1, 1, 0, 0);
                When<Update>(f => Press(f, "btnOK"));

                // The dialog is built directly with both versions set, and the OK pressed by the
                // handler becomes the ShowDialog result.
                Assert.Equal(DialogResult.OK, new Update(frm).ShowDialog(frm));
            });
        }
    }
}
