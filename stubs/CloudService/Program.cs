// Runs the mobile-app cloud sync stand-in (CloudServer) from the command line:
//   mono CloudService.exe URL USER:PASSWORD...
// URL, e.g. http://127.0.0.1:8766/cloudas/rplus, is what the appSetting AgExpert.CloudServiceUrl of
// the program names; each USER:PASSWORD is a login it accepts. The stored sets start empty.
using System;
using System.Threading;

namespace CloudService
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            if (args.Length < 1)
            {
                Console.Error.WriteLine("usage: CloudService.exe URL USER:PASSWORD...");
                return 2;
            }
            CloudServer objServer = new CloudServer(args[0]);
            for (int i = 1; i < args.Length; i++)
            {
                int intColon = args[i].IndexOf(':');
                if (intColon > 0) objServer.AddUser(args[i].Substring(0, intColon), args[i].Substring(intColon + 1));
            }
            objServer.Start();
            Console.WriteLine("Cloud service stand-in listening at " + args[0]);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
