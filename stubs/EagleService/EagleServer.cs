// Stand-in for the online accounts service that utlExportEagle calls (the real server cannot be
// had here; the setting EAGLE_SERVICE_URL points the program at this one). Answers are JSON
// {"errorCode":n,"url":"..."} with the codes utlExportEagle.EagleResponse.SetError reads.
// GET BASE/subscription/checkname/NAME: 0 for a name with a subscription (set up by
// AddSubscription), else 1: no subscription, as this is a paid service.
// POST BASE/upload: the XML chart of accounts; stored under its BusinessInfo/Email when that name
// has a subscription (0), else 1; a malformed body gets HTTP 400.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using System.Web.Script.Serialization;
using System.Xml.Linq;

namespace EagleService
{
    public class EagleServer : IDisposable
    {
        private const int mcintSuccess = 0, mcintNoSubscription = 1;

        private readonly string mstrBase;
        private readonly HashSet<string> mhsSubscriptions = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        // Name -> the last XML uploaded under it.
        private readonly Dictionary<string, string> mdicUploads = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        private readonly HttpListener mobjListener = new HttpListener();

        /// <summary>strBaseUrl is what EAGLE_SERVICE_URL names, e.g. http://127.0.0.1:8767/eagle.</summary>
        public EagleServer(string strBaseUrl)
        {
            mstrBase = strBaseUrl.TrimEnd('/');
            mobjListener.Prefixes.Add(new Uri(strBaseUrl).GetLeftPart(UriPartial.Authority) + "/");
        }

        public void AddSubscription(string strName)
        {
            lock (mhsSubscriptions) mhsSubscriptions.Add(strName);
        }

        /// <summary>The XML last uploaded under strName, or null.</summary>
        public string GetUpload(string strName)
        {
            lock (mdicUploads) return mdicUploads.TryGetValue(strName, out string strXml) ? strXml : null;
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
            string strPath = ctx.Request.Url.AbsolutePath;
            string strBasePath = new Uri(mstrBase).AbsolutePath.TrimEnd('/');
            try
            {
                if (ctx.Request.HttpMethod == "GET" && strPath.StartsWith(strBasePath + "/subscription/checkname/"))
                {
                    string strName = Uri.UnescapeDataString(strPath.Substring(strBasePath.Length + "/subscription/checkname/".Length));
                    strAnswer = Answer(HasSubscription(strName) ? mcintSuccess : mcintNoSubscription, strName);
                }
                else if (ctx.Request.HttpMethod == "POST" && strPath == strBasePath + "/upload")
                {
                    string strXml;
                    using (StreamReader sr = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) strXml = sr.ReadToEnd();
                    XElement xeRoot = XDocument.Parse(strXml).Root;
                    if (xeRoot.Name.LocalName != "AnalystAccounts") throw new InvalidDataException("Not a chart of accounts: " + xeRoot.Name);
                    string strName = ((string)xeRoot.Element("BusinessInfo")?.Element("Email") ?? "").Trim();
                    int intCode = HasSubscription(strName) ? mcintSuccess : mcintNoSubscription;
                    if (intCode == mcintSuccess) lock (mdicUploads) mdicUploads[strName] = strXml;
                    strAnswer = Answer(intCode, strName);
                }
                else
                {
                    ctx.Response.StatusCode = 404;
                    strAnswer = "Not found: " + strPath;
                }
            }
            catch (Exception ex)
            {
                ctx.Response.StatusCode = 400;
                strAnswer = ex.Message;
            }
            ctx.Response.ContentType = ctx.Response.StatusCode == 200 ? "application/json" : "text/plain";
            byte[] bytAnswer = Encoding.UTF8.GetBytes(strAnswer);
            ctx.Response.OutputStream.Write(bytAnswer, 0, bytAnswer.Length);
            ctx.Response.Close();
        }

        private bool HasSubscription(string strName)
        {
            lock (mhsSubscriptions) return mhsSubscriptions.Contains(strName);
        }

        // The url is where the name's accounts are kept on this service.
        private string Answer(int intCode, string strName)
        {
            return new JavaScriptSerializer().Serialize(new Dictionary<string, object>
            {
                { "errorCode", intCode },
                { "url", intCode == mcintSuccess ? mstrBase + "/accounts/" + Uri.EscapeDataString(strName) : "" }
            });
        }
    }
}
