// Runs the help/activation web service stand-in (HelpServer) from the command line:
//   mono HelpService.exe URL [TABLE]
// URL, e.g. http://127.0.0.1:8765/service/api/activation/activate, is what the environment
// variable MIVADEX_WEBSERVICE_ENDPOINT of the program names. TABLE is a text file of help
// addresses, one a line: ProgramKey<TAB>ScreenKey<TAB>EnglishURL<TAB>FrenchURL, and of program
// versions offered to the update check: Version<TAB>DownloadURI.
using System;
using System.IO;
using System.Threading;

namespace HelpService
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            if (args.Length < 1)
            {
                Console.Error.WriteLine("usage: HelpService.exe URL [TABLE]");
                return 2;
            }
            HelpServer objServer = new HelpServer(args[0]);
            if (args.Length > 1)
            {
                foreach (string strLine in File.ReadAllLines(args[1]))
                {
                    string[] astrParts = strLine.Split('\t');
                    if (astrParts.Length >= 4) objServer.Add(astrParts[0], astrParts[1], astrParts[2], astrParts[3]);
                    else if (astrParts.Length == 2) objServer.AddVersion(int.Parse(astrParts[0]), astrParts[1]);
                }
            }
            objServer.Start();
            Console.WriteLine("Help service stand-in listening at " + args[0]);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
