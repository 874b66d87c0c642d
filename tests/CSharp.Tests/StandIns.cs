/*
 * Gives the tests shared local HTTP servers. A static constructor picks two loopback ports,
 * registers two help topics and one user account, and starts both servers. It then writes their
 * URLs into two environment variables. Tests call the empty Start method only to make that
 * constructor run before they need the servers.
 */
using System;
using System.Net;
using System.Net.Sockets;
using CloudService;
using HelpService;

namespace CSharp.Tests
{
    /// <summary>
    /// Starts the stand-ins stubs/HelpService and stubs/CloudService once, on free loopback ports,
    /// and points the program's settings (environment variables) at them.
    /// </summary>
    internal static class StandIns
    {
        internal const string User = "farmer@farm.test", Password = "p&ss w";
        internal static readonly HelpServer Help;
        internal static readonly CloudServer Cloud;

        static StandIns()
        {
            string strHelpUrl = "http://127.0.0.1:" + FreePort() + "/service/api/activation/activate";
            string strCloudUrl = "http://127.0.0.1:" + FreePort() + "/cloudas/rplus";

            Help = new HelpServer(strHelpUrl);
            Help.Add("1", "Home", "https://help.example/en/home", "https://help.example/fr/accueil");
            Help.Add("1", "Invoices", "https://help.example/en/invoices", "https://help.example/fr/factures");
            Help.Start();
            Cloud = new CloudServer(strCloudUrl);
            Cloud.AddUser(User, Password);
            Cloud.Start();

            // The variables are set only after both servers have started, so code that reads them
            // gets a URL with a server already listening.
            Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", strHelpUrl);
            Environment.SetEnvironmentVariable("AGEXPERT_CLOUDSERVICE_URL", strCloudUrl);
        }

        /// <summary>
        /// Calling it has no effect except triggering the static constructor, which the runtime
        /// runs at most once per process.
        /// </summary>
        internal static void Start() { }

        private static int FreePort()
        {
            // Port 0 makes the OS assign a free port. The listener is stopped right away so the
            // server can bind that port itself.
            var listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();
            return port;
        }
    }
}
