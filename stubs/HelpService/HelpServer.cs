// Stand-in for the help/activation web service that MivaDex.WebService.WebServiceManager posts XML
// to (the real server cannot be had here). It answers a HelpSystemLookupRequest from the table of
// help addresses it holds, with the ErrorCode values MivaDex.HelpManager reads; an UpdateRequest
// from the program versions it holds (13 when the caller's version is the newest); any other
// request is taken for an activation request and is always refused.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace HelpService
{
    public class HelpServer : IDisposable
    {
        // The codes of MivaDex.HelpManager.ErrorCode.
        private const int mcintSuccess = 0, mcintInvalidProgram = 13, mcintInvalidScreen = 14, mcintURLNotFound = 15;
        // The update check's "up to date" (mgrGXActivation).
        private const int mcintUpToDate = 13;

        // Program key -> screen key -> { English URL, French URL }.
        private readonly Dictionary<string, Dictionary<string, string[]>> mdicTopics =
            new Dictionary<string, Dictionary<string, string[]>>(StringComparer.OrdinalIgnoreCase);
        // Program version -> its download address (may be empty).
        private readonly SortedDictionary<int, string> mdicVersions = new SortedDictionary<int, string>();
        private readonly HttpListener mobjListener = new HttpListener();

        /// <summary>Listens on the scheme, host and port of strUrl (any path).</summary>
        public HelpServer(string strUrl)
        {
            mobjListener.Prefixes.Add(new Uri(strUrl).GetLeftPart(UriPartial.Authority) + "/");
        }

        public void Add(string strProgramKey, string strScreenKey, string strEnglishURL, string strFrenchURL)
        {
            lock (mdicTopics)
            {
                if (!mdicTopics.ContainsKey(strProgramKey))
                    mdicTopics[strProgramKey] = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase);
                mdicTopics[strProgramKey][strScreenKey] = new[] { strEnglishURL, strFrenchURL };
            }
        }

        public void AddVersion(int intVersion, string strDownloadURI)
        {
            lock (mdicVersions) mdicVersions[intVersion] = strDownloadURI;
        }

        public void Start()
        {
            mobjListener.Start();
            new Thread(Listen) { IsBackground = true }.Start();
        }

        public void Dispose()
        {
            mobjListener.Close();
        }

        private void Listen()
        {
            while (mobjListener.IsListening)
            {
                HttpListenerContext ctx;
                try { ctx = mobjListener.GetContext(); }
                catch (Exception) { return; } // closed
                ThreadPool.QueueUserWorkItem(_ => Handle(ctx));
            }
        }

        private void Handle(HttpListenerContext ctx)
        {
            string strAnswer;
            try
            {
                using (StreamReader sr = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                {
                    strAnswer = Answer(XDocument.Parse(sr.ReadToEnd()).Root).ToString();
                }
                ctx.Response.ContentType = "text/xml; charset=utf-8";
            }
            catch (Exception ex)
            {
                ctx.Response.StatusCode = 400;
                strAnswer = ex.Message;
            }
            byte[] bytAnswer = Encoding.UTF8.GetBytes(strAnswer);
            ctx.Response.OutputStream.Write(bytAnswer, 0, bytAnswer.Length);
            ctx.Response.Close();
        }

        private XElement Answer(XElement xeRequest)
        {
            if (xeRequest.Name.LocalName == "UpdateRequest")
            {
                int intVersion = (int?)xeRequest.Element("Version") ?? 0;
                lock (mdicVersions)
                {
                    if (mdicVersions.Count == 0 || mdicVersions.Keys.Last() <= intVersion)
                        return new XElement("UpdateResponse", new XElement("ErrorCode", mcintUpToDate));
                    return new XElement("UpdateResponse", new XElement("ErrorCode", mcintSuccess),
                        new XElement("LatestVersion", mdicVersions.Keys.Last()),
                        new XElement("DownloadURI", mdicVersions.Values.Last()));
                }
            }
            if (xeRequest.Name.LocalName != "HelpSystemLookupRequest")
            {
                // Activation (and anything else): always refused.
                return new XElement("ActivationResponse",
                    new XElement("Request", xeRequest.Name.LocalName),
                    new XElement("Activated", false));
            }

            string strProgramKey = ((string)xeRequest.Element("ProgramKey") ?? "").Trim();
            string strScreenKey = ((string)xeRequest.Element("ScreenKey") ?? "").Trim();
            XElement xeResponse = new XElement("HelpSystemLookupResponse");
            Dictionary<string, string[]> dicScreens;
            string[] astrURLs = null;
            int intCode;
            lock (mdicTopics)
            {
                if (!mdicTopics.TryGetValue(strProgramKey, out dicScreens))
                    intCode = mcintInvalidProgram;
                else if (!dicScreens.TryGetValue(strScreenKey, out astrURLs))
                    intCode = mcintInvalidScreen;
                else if (string.IsNullOrEmpty(astrURLs[0]) && string.IsNullOrEmpty(astrURLs[1]))
                    intCode = mcintURLNotFound;
                else
                    intCode = mcintSuccess;
            }
            xeResponse.Add(new XElement("ErrorCode", intCode));
            if (intCode == mcintSuccess)
            {
                xeResponse.Add(new XElement("EnglishURL", astrURLs[0] ?? ""), new XElement("FrenchURL", astrURLs[1] ?? ""));
            }
            return xeResponse;
        }
    }
}
