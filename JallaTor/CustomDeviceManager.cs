/*
 * Keeps the device table behind the grid and lets the user pick one device name for each of four
 * roles. Load reads the four saved names from DBCenter settings into the public fields, and
 * LoadDevices fills the grid and the combos from those fields. Add and Remove first copy the
 * current combo picks back into the fields and then reload, so the user's unsaved picks survive
 * the refill. The fields are public so the caller can read the picks after the dialog closes.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace JallaTor
{
    /// <summary>
    /// Adds and removes the devices kept in DBCenter and picks the swiper, printer, pin pad and
    /// check scanner by name. On OK MainForm stores the chosen names (an empty name chooses none).
    /// </summary>
    public partial class CustomDeviceManager : Form
    {
        /// <summary>
        /// Between reloads these fields hold the names to reselect. After OK, they hold the final
        /// picks.
        /// </summary>
        public String MySwiper, MyPrinter, MyPinPad, MyCheckScanner;
        private DBCenter mainDB;
        public CustomDeviceManager(MainForm frm)
        {
            InitializeComponent();
            mainDB = frm.getDB();
        }

        private void CustomDeviceManager_Load(object sender, EventArgs e)
        {
            MySwiper = mainDB.getSetting(DBCenter.SWIPERNAME);
            MyPrinter = mainDB.getSetting(DBCenter.PRINTERNAME);
            MyPinPad = mainDB.getSetting(DBCenter.PINPAD);
            MyCheckScanner = mainDB.getSetting(DBCenter.CHECKSCANNERNAME);
            // Index 0 is "Swiper", the first entry in the type list, so a new device defaults to
            // that type.
            comboDeviceType.SelectedIndex = 0;
            LoadDevices();
        }

        /// <summary>
        /// Refills the device list and the four choices, keeping the chosen names that still exist.
        /// </summary>
        private void LoadDevices()
        {
            DataTable devices = mainDB.GetDevices();
            dataGridView1.DataSource = devices;
            FillChoice(comboSwiper, mainDB.GetSwiperNames().Select(), MySwiper);
            FillChoice(comboPrinter, mainDB.GetPrinterNames().Select(), MyPrinter);
            // Pin pads come from the device table already loaded, not from a name query. The
            // filter matches the exact text "Pin Pad" that the type combo stores.
            FillChoice(comboPinPad, devices.Select("deviceType = 'Pin Pad'"), MyPinPad);
            // The list is filled even when the combo is disabled, so a saved pin pad still shows.
            comboPinPad.Enabled = mainDB.CheckPinPad();
            FillChoice(comboCheckScanner, mainDB.GetCheckScannerNames().Select(), MyCheckScanner);
        }

        /// <summary>
        /// Puts an empty item first, so "none" can always be picked. A saved name that is no longer
        /// among the rows falls back to "". For example, after printer "P1" is removed, the printer
        /// combo shows "", and ReadChoices then clears MyPrinter.
        /// </summary>
        private void FillChoice(ComboBox combo, DataRow[] rows, String selected)
        {
            combo.Items.Clear();
            combo.Items.Add("");
            foreach (DataRow row in rows)
                combo.Items.Add(row["deviceName"].ToString());
            combo.SelectedItem = combo.Items.Contains(selected) ? selected : "";
        }

        private void ReadChoices()
        {
            MySwiper = comboSwiper.Text;
            MyPrinter = comboPrinter.Text;
            MyPinPad = comboPinPad.Text;
            MyCheckScanner = comboCheckScanner.Text;
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            if (textName.Text.Equals(""))
            {
                MessageBox.Show("Enter Device Name");
                return;
            }
            // A second device of the same name makes AddDevice throw.
            try
            {
                mainDB.AddDevice(textName.Text, comboDeviceType.Text, textIP.Text, textPort.Text, textBaudRate.Text, textDataBits.Text, textParity.Text, textStopBits.Text);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to add device.", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
            // Reading the picks before the reload makes LoadDevices reselect what the user chose,
            // not the values read at Load. This runs whether or not the add succeeded.
            ReadChoices();
            LoadDevices();
        }

        private void btnRemove_Click(object sender, EventArgs e)
        {
            if (dataGridView1.CurrentRow == null)
                return;
            // Removes by the deviceName cell of the selected row. The grid allows only one
            // selected row.
            mainDB.RemoveDevice(dataGridView1.CurrentRow.Cells["deviceName"].Value.ToString());
            ReadChoices();
            LoadDevices();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            ReadChoices();
            DialogResult = DialogResult.OK;
        }
    }
}
