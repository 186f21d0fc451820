using System;
using System.Configuration;
using System.Diagnostics;
using System.IO;
using System.Threading;

namespace JallaTor.Tests
{
    /// <summary>
    /// Points the program's gateway endpoints at the stand-in and starts the stand-in (copied
    /// beside the tests) when nothing answers on its port, stopping it when the tests end. Shared
    /// by the test projects that reach the gateway.
    /// </summary>
    static class GatewayStandIn
    {
        public static readonly String Outbox = Environment.GetEnvironmentVariable("JALLATOR_OUTBOX") ?? "/tmp/jallator-outbox";

        public static void Use()
        {
            // Mono reads a library's settings from the entry assembly's config, which a test host
            // has not got, so the endpoints of this app.config are copied in.
            foreach (SettingElement e in ((ClientSettingsSection)ConfigurationManager.GetSection("applicationSettings/CyvaDex.com.jallator.www.My.MySettings")).Settings)
                CyvaDex.com.jallator.www.My.MySettings.Default[e.Name] = e.Value.ValueXml.InnerText;
            if (Answers()) return;
            Process gateway = Process.Start("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Gateway.exe") + "\" 8733 " + Outbox);
            AppDomain.CurrentDomain.DomainUnload += delegate { gateway.Kill(); };
            for (int i = 0; i < 50 && !Answers(); i++)
                Thread.Sleep(200);
        }

        private static bool Answers()
        {
            try
            {
                using (new System.Net.Sockets.TcpClient("127.0.0.1", 8733)) { }
                return true;
            }
            catch (System.Net.Sockets.SocketException)
            {
                return false;
            }
        }
    }
}
