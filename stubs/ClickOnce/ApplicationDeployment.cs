// A plain stand-in for ClickOnce (System.Deployment.Application) so that the program's code can
// run: it has only the members the program calls. The program is not network-deployed unless the
// environment variable CLICKONCE_DEPLOYMENT names an existing file of lines "current=1.0.0.0",
// "available=1.1.0.0", "required=false" and an optional "minimum=1.1.0.0" (the available version
// when missing). Update() records the update by setting current= to the available version.
using System.Collections.Generic;
using System.IO;

namespace System.Deployment.Application
{
    public class ApplicationDeployment
    {
        private static string FileName
        {
            get { return Environment.GetEnvironmentVariable("CLICKONCE_DEPLOYMENT"); }
        }

        public static bool IsNetworkDeployed
        {
            get { return !String.IsNullOrEmpty(FileName) && File.Exists(FileName); }
        }

        public static ApplicationDeployment CurrentDeployment
        {
            get
            {
                if (!IsNetworkDeployed)
                    throw new InvalidDeploymentException("The application is not network-deployed.");
                return new ApplicationDeployment();
            }
        }

        private static Dictionary<string, string> Read()
        {
            Dictionary<string, string> values = new Dictionary<string, string>();
            foreach (string line in File.ReadAllLines(FileName))
            {
                int i = line.IndexOf('=');
                if (i > 0)
                    values[line.Substring(0, i).Trim()] = line.Substring(i + 1).Trim();
            }
            return values;
        }

        private static string Get(Dictionary<string, string> values, string key, string otherwise)
        {
            string value;
            return values.TryGetValue(key, out value) && value.Length > 0 ? value : otherwise;
        }

        /// <summary>
        /// Rereads the file on each call, so right after Update() it already gives the new version;
        /// ClickOnce's CurrentVersion stays the running instance's version until the application
        /// restarts.
        /// </summary>
        public Version CurrentVersion
        {
            get { return new Version(Read()["current"]); }
        }

        public UpdateCheckInfo CheckForDetailedUpdate()
        {
            Dictionary<string, string> values = Read();
            UpdateCheckInfo info = new UpdateCheckInfo();
            info.AvailableVersion = new Version(Get(values, "available", values["current"]));
            info.UpdateAvailable = info.AvailableVersion > new Version(values["current"]);
            info.IsUpdateRequired = Get(values, "required", "false").Equals("true", StringComparison.OrdinalIgnoreCase);
            info.MinimumRequiredVersion = new Version(Get(values, "minimum", info.AvailableVersion.ToString()));
            return info;
        }

        public void Update()
        {
            Dictionary<string, string> values = Read();
            values["current"] = Get(values, "available", values["current"]);
            List<string> lines = new List<string>();
            foreach (KeyValuePair<string, string> pair in values)
                lines.Add(pair.Key + "=" + pair.Value);
            File.WriteAllLines(FileName, lines);
        }
    }

    public class UpdateCheckInfo
    {
        public bool UpdateAvailable;
        public Version AvailableVersion;
        public bool IsUpdateRequired;
        public Version MinimumRequiredVersion;
    }

    /// <summary>
    /// Never thrown in this stub; ClickOnce throws it from CheckForDetailedUpdate when the
    /// deployment manifest cannot be downloaded.
    /// </summary>
    public class DeploymentDownloadException : Exception
    {
        public DeploymentDownloadException(string message) : base(message)
        {
        }
    }

    public class InvalidDeploymentException : Exception
    {
        public InvalidDeploymentException(string message) : base(message)
        {
        }
    }
}
