// Runs the accounts service stand-in (EagleServer) from the command line:
//   mono EagleService.exe URL [NAMES]
// URL, e.g. http://127.0.0.1:8767/eagle, is what the program's environment variable
// EAGLE_SERVICE_URL names. NAMES is a text file of the names (e-mail addresses) that hold a
// subscription, one a line; without it every name is refused.
using System;
using System.IO;
using System.Threading;

namespace EagleService
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            if (args.Length < 1)
            {
                Console.Error.WriteLine("usage: EagleService.exe URL [NAMES]");
                return 2;
            }
            EagleServer objServer = new EagleServer(args[0]);
            if (args.Length > 1)
            {
                foreach (string strLine in File.ReadAllLines(args[1]))
                    if (strLine.Trim().Length > 0) objServer.AddSubscription(strLine.Trim());
            }
            objServer.Start();
            Console.WriteLine("Accounts service stand-in listening at " + args[0]);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
