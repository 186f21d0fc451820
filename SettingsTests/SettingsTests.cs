/*
 * Tests the company, printer and device settings dialogs by opening them from MainForm's menus and
 * filling them in through When handlers. After Run returns, the tests check what the company and
 * central databases hold. EditCompany edits the company dialog. The tax test reuses it, then types
 * a subtotal into the check form to see how the stored tax type is applied.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace JallaTor.Tests
{
    public class SettingsTests : ProgramRun
    {
        private void EditCompany(MainForm frm, string name, string tax, string taxType)
        {
            // Armed before the click, since the dialog is modal and the click returns only after
            // btnOK closes it.
            When<CompanyForm>(f =>
            {
                Assert.Equal("Corner Shop", Find<TextBox>(f, "textName").Text);
                Find<TextBox>(f, "textName").Text = name;
                Find<TextBox>(f, "textCity").Text = "Springfield";
                Find<TextBox>(f, "textTax").Text = tax;
                Find<ComboBox>(f, "comboTaxType").SelectedItem = taxType;
                Press(f, "btnOK");
            });
            Click(frm, "companySettingsToolStripMenuItem");
        }

        [Fact]
        public void CompanySettingsKeepsTheCompanyAndItsTaxAndRenamesIt()
        {
            string id = mainDB.getCompanyID("Corner Shop");
            Run(frm => EditCompany(frm, "Main Street Shop", "8.25", "%"));

            Assert.Equal("Main Street Shop", companyDB.getCompany().Name);
            Assert.Equal("Springfield", companyDB.getCompany().City);
            Assert.Equal("8.25", companyDB.getSetting(DBCompany.COMPANYTAX));
            Assert.Equal("%", companyDB.getSetting(DBCompany.COMPANYTAXTYPE));
            // The renamed company keeps its ID in the central list, so the rename created no new
            // company.
            Assert.Equal(id, mainDB.getCompanyID("Main Street Shop"));
            Assert.Equal("Main Street Shop", mainDB.getSetting(DBCenter.COMPANYNAME));
        }

        [Fact]
        public void AnEmptyCompanyNameIsNotGivenToTheCompanyList()
        {
            Run(frm => EditCompany(frm, "", "", "%"));

            // The empty name is stored on the company itself, but the central list and the stored
            // company name keep "Corner Shop".
            Assert.Equal("", companyDB.getCompany().Name);
            Assert.True(mainDB.CheckCompanyName("Corner Shop"));
            Assert.Equal("Corner Shop", mainDB.getSetting(DBCenter.COMPANYNAME));
        }

        [Theory]
        [InlineData("%", "10", "1.23")]
        [InlineData("$", "1.50", "1.50")]
        public void CheckTaxIsAPercentageOfTheSubtotalOrAFixedAmount(string taxType, string tax, string expected)
        {
            Run(frm =>
            {
                EditCompany(frm, "Corner Shop", tax, taxType);
                Click(frm, "electronicCheckToolStripMenuItem");
                CheckForm check = frm.MdiChildren.OfType<CheckForm>().Single();
                // The private KeyDown handler is invoked with a null sender for the digits 1, 2, 3
                // and 4, which the asserts expect as 12.34. With "%" and 10 the tax is 10% of
                // 12.34, which is 1.234, shown as 1.23; with "$" the fixed 1.50 is shown as it is.
                foreach (Keys key in new Keys[] { Keys.D1, Keys.D2, Keys.D3, Keys.D4 })
                    check.GetType().GetMethod("textSubtotal_KeyDown", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                        .Invoke(check, new object[] { null, new KeyEventArgs(key) });

                Assert.Equal("12.34", Find<TextBox>(check, "textSubtotal").Text);
                Assert.Equal(expected, Find<TextBox>(check, "textTax").Text);
            });
        }

        [Fact]
        public void PrinterSettingsAreKeptAndTheReceiptFollowsThem()
        {
            // The printer device and both copy settings are stored first, so the dialog opens with
            // the merchant copy checked.
            mainDB.AddDevice("Star TSP100", "Printer", "127.0.0.1", "", "", "", "", "");
            mainDB.setSetting(DBCenter.PRINTERNAME, "Star TSP100");
            mainDB.setSetting(DBCenter.PRINTERMERCHANT, "True");
            mainDB.setSetting(DBCenter.PRINTERCUSTOMER, "True");
            Run(frm =>
            {
                When<PrinterSettings>(f =>
                {
                    Assert.True(Find<CheckBox>(f, "checkMerchant").Checked);
                    Find<CheckBox>(f, "checkMerchant").Checked = false;
                    Find<TextBox>(f, "textFont").Text = "Courier New";
                    Press(f, "btnOK");
                });
                Click(frm, "printerSettingsToolStripMenuItem");

                // Printing goes to a file under home/printer named after the device's address;
                // with the merchant copy cleared in the dialog, only the customer copy should
                // appear there.
                frm.MyPrinter.Company = companyDB.getCompany();
                frm.MyPrinter.Transaction = Sample("1002", "12.50");
                frm.MyPrinter.printReceipts();
            });

            Assert.Equal("False", mainDB.getSetting(DBCenter.PRINTERMERCHANT));
            Assert.Equal("True", mainDB.getSetting(DBCenter.PRINTERCUSTOMER));
            // The font is kept in the company database, the copy choices in the central one.
            Assert.Equal("Courier New", companyDB.getSetting(DBCompany.PRINTFONT));
            string printed = File.ReadAllText(Path.Combine(home, "printer", "TCP_127.0.0.1"));
            Assert.StartsWith("Corner Shop\n", printed);
            Assert.Contains("CUSTOMER COPY", printed);
            Assert.DoesNotContain("MERCHANT COPY", printed);
        }

        private void AddDevice(CustomDeviceManager f, string name, string type, string ip, string port)
        {
            Find<TextBox>(f, "textName").Text = name;
            Find<ComboBox>(f, "comboDeviceType").SelectedItem = type;
            Find<TextBox>(f, "textIP").Text = ip;
            Find<TextBox>(f, "textPort").Text = port;
            Press(f, "btnAdd");
        }

        [Fact]
        public void DeviceManagerAddsChoosesAndRemovesDevices()
        {
            Run(frm =>
            {
                When<CustomDeviceManager>(f =>
                {
                    AddDevice(f, "Star TSP100", "Printer", "127.0.0.1", "");
                    AddDevice(f, "MagTek", "Swiper", "", "COM3");
                    Find<ComboBox>(f, "comboPrinter").SelectedItem = "Star TSP100";
                    Find<ComboBox>(f, "comboSwiper").SelectedItem = "MagTek";
                    Press(f, "btnOK");
                });
                Click(frm, "deviceManagerToolStripMenuItem");
                // The printer takes its IP address as port name, and the swiper takes its COM
                // port.
                Assert.Equal("127.0.0.1", frm.MyPrinter.PortName);
                Assert.Equal("COM3", frm.MySwiper.PortName);

                When<CustomDeviceManager>(f =>
                {
                    Assert.Equal("MagTek", Find<ComboBox>(f, "comboSwiper").Text);
                    DataGridView grid = Find<DataGridView>(f, "dataGridView1");
                    // Single throws unless exactly one row carries the swiper's name; making that
                    // row current selects the device that btnRemove removes.
                    grid.CurrentCell = grid.Rows.Cast<DataGridViewRow>().Single(r => r.Cells["deviceName"].Value.Equals("MagTek")).Cells[0];
                    Press(f, "btnRemove");
                    Press(f, "btnOK");
                });
                Click(frm, "deviceManagerToolStripMenuItem");
                Assert.Equal("", frm.MySwiper.SwiperName);
            });

            Assert.Equal("Printer", mainDB.GetDevice("Star TSP100").deviceType);
            Assert.Equal("Star TSP100", mainDB.getSetting(DBCenter.PRINTERNAME));
            Assert.Null(mainDB.GetDevice("MagTek"));
            // Removing the chosen swiper also clears the stored swiper name.
            Assert.Equal("", mainDB.getSetting(DBCenter.SWIPERNAME));
        }
    }
}
