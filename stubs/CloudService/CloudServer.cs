// Stand-in for the mobile-app cloud sync service that AgExpert.Cloud (LorlemexCloudServices) calls
// (the real server cannot be had here). It holds users and, per user and farm, the set of
// transactions last uploaded as an <Analyst> document:
//   ?a=m&u=USER&p=PASSWORD&pr=FARM...   download: the stored <Analyst> XML, an empty body when
//                                        the set holds no transaction
//   ?a=um&u=USER&p=PASSWORD&pr=FARM...  upload (POST, form field fmx = <Analyst> XML): replaces the
//                                        stored set, so an upload without transactions clears it
// A user or password it does not hold gets 403; a request it cannot read gets 400.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Web;
using System.Xml.Linq;

namespace CloudService
{
    public class CloudServer : IDisposable
    {
        private readonly Dictionary<string, string> mdicUsers = new Dictionary<string, string>();
        // "user\nfarm" -> the <Analyst> document last uploaded.
        private readonly Dictionary<string, XDocument> mdicFarms = new Dictionary<string, XDocument>();
        private readonly HttpListener mobjListener = new HttpListener();

        /// <summary>Listens on the scheme, host and port of strUrl (any path).</summary>
        public CloudServer(string strUrl)
        {
            mobjListener.Prefixes.Add(new Uri(strUrl).GetLeftPart(UriPartial.Authority) + "/");
        }

        public void AddUser(string strUser, string strPassword)
        {
            lock (mdicFarms) mdicUsers[strUser] = strPassword;
        }

        /// <summary>Replaces the farm's stored set, as an upload from the mobile app does.</summary>
        public void Store(string strUser, string strFarm, string strAnalystXml)
        {
            XDocument xdAnalyst = XDocument.Parse(strAnalystXml);
            if (xdAnalyst.Root.Name.LocalName != "Analyst") throw new FormatException("Not an <Analyst> document.");
            lock (mdicFarms) mdicFarms[strUser + "\n" + strFarm] = xdAnalyst;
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
            string strAnswer = "";
            try
            {
                var query = ctx.Request.QueryString;
                string strUser = query["u"] ?? "", strFarm = query["pr"] ?? "", strPassword;
                bool blnLogin;
                lock (mdicFarms) blnLogin = mdicUsers.TryGetValue(strUser, out strPassword) && strPassword == query["p"];

                if (!blnLogin)
                {
                    ctx.Response.StatusCode = 403;
                }
                else if (query["a"] == "m")
                {
                    XDocument xdAnalyst;
                    lock (mdicFarms) mdicFarms.TryGetValue(strUser + "\n" + strFarm, out xdAnalyst);
                    if (xdAnalyst != null && xdAnalyst.Root.Elements("Transaction").Any())
                    {
                        strAnswer = xdAnalyst.ToString();
                        ctx.Response.ContentType = "text/xml; charset=utf-8";
                    }
                }
                else if (query["a"] == "um")
                {
                    using (StreamReader sr = new StreamReader(ctx.Request.InputStream, Encoding.UTF8))
                    {
                        string strXml = HttpUtility.ParseQueryString(sr.ReadToEnd())["fmx"];
                        if (strXml == null) throw new FormatException("No fmx field.");
                        Store(strUser, strFarm, strXml);
                    }
                }
                else
                {
                    throw new FormatException("Unknown action: " + query["a"]);
                }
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
    }
}
