/*
 * Shows the product name and a version in a fixed-size About dialog, filled on Load and closed by
 * OK.
 */
using System;
using System.Reflection;
using System.Windows.Forms;
using System.Deployment.Application;

namespace JallaTor
{
    public partial class aboutForm : Form
    {

        public aboutForm()
        {
            InitializeComponent();
        }

        private void aboutForm_Load(object sender, EventArgs e)
        {
            // The version as MainForm.CheckUpdate finds it.
            Version version = Assembly.GetExecutingAssembly().GetName().Version;
            // Under a ClickOnce network deployment the deployment's version replaces the assembly
            // version; otherwise the assembly version is shown.
            if (ApplicationDeployment.IsNetworkDeployed)
            {
                version = ApplicationDeployment.CurrentDeployment.CurrentVersion;
            }
            labelName.Text = Application.ProductName;
            labelVersion.Text = "Version " + version.ToString();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
