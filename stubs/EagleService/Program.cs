// Runs the accounts service stand-in (EagleServer) from the command line:
//   mono EagleService.exe URL
// URL, e.g. http://127.0.0.1:8767/eagle, is what the program's environment variable
// EAGLE_SERVICE_URL names. It is a paid service: run this way it holds no subscription, so every
// name is refused; only a test's own call (EagleServer.AddSubscription) sets one up.
using System;
using System.Threading;

namespace EagleService
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            if (args.Length < 1)
            {
                Console.Error.WriteLine("usage: EagleService.exe URL");
                return 2;
            }
            EagleServer objServer = new EagleServer(args[0]);
            objServer.Start();
            Console.WriteLine("Accounts service stand-in listening at " + args[0]);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
