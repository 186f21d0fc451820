/*
 * Checks the reports window and the about box through the menus of a running MainForm. Stored
 * transactions appear in the report grid, and the selected row fills the capture form. The about
 * box shows the assembly name and either the assembly version or the one from a deployment file.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace JallaTor.Tests
{
    public class ReportTests : ProgramRun
    {
        [Fact]
        public void ReportListsTheStoredTransactionsAndTheSelectedOneFeedsCapture()
        {
            companyDB.AddTransaction(Sample("1001", "5.00"));
            companyDB.AddTransaction(Sample("1002", "12.50"));
            Run(frm =>
            {
                Click(frm, "viewReportsToolStripMenuItem");
                Report report = frm.MdiChildren.OfType<Report>().Single();
                DataGridView grid = Find<DataGridView>(report, "dataGridView1");
                Assert.Equal(2, grid.Rows.Count);
                // Row 1 holds the second transaction stored, so capture should open with 1002 and
                // 12.50.
                grid.CurrentCell = grid.Rows[1].Cells[0];

                Click(frm, "captureButton");
                VoidForm capture = frm.MdiChildren.OfType<VoidForm>().Single();
                Assert.Equal("1002", capture.RefNum);
                Assert.Equal("12.50", capture.Amount);

                grid.ClearSelection();
                // With no row selected, the report has no reference number to offer.
                Assert.Equal("", report.RefNum);

                // Chosen again, the reused window comes to the front and lists what is stored now.
                companyDB.AddTransaction(Sample("1003", "7.00"));
                Click(frm, "viewReportsToolStripMenuItem");
                Assert.Same(report, frm.ActiveMdiChild);
                Assert.Equal(3, grid.Rows.Count);
            });
        }

        [Theory]
        [InlineData(null)]
        [InlineData("2.3.4.5")]
        public void AboutShowsTheNameAndTheVersion(string deployed)
        {
            string version = typeof(MainForm).Assembly.GetName().Version.ToString();
            // With null the assembly version is expected; otherwise a deployment file names the
            // version, and the constructor and Dispose clear the variable again.
            if (deployed != null)
            {
                version = deployed;
                File.WriteAllText(Path.Combine(home, "deployment"), "current=" + deployed + "\n");
                Environment.SetEnvironmentVariable("CLICKONCE_DEPLOYMENT", Path.Combine(home, "deployment"));
            }
            Run(frm =>
            {
                Click(frm, "aboutToolStripMenuItem");
                aboutForm about = frm.MdiChildren.OfType<aboutForm>().Single();
                Assert.Equal(typeof(MainForm).Assembly.GetName().Name, Find<Label>(about, "labelName").Text);
                Assert.Equal("Version " + version, Find<Label>(about, "labelVersion").Text);
            });
        }
    }
}
