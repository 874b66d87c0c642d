/*
 * Posts an XML string to a fixed HTTPS service endpoint and returns the reply either through a
 * callback or by blocking. Both paths build the request with GetWebRequest, which writes the body
 * before any response is requested. Both also install a process-wide certificate validation
 * callback and clear it again in a finally block. The asynchronous path carries the request and
 * the caller's callback in a WebRequestState through BeginGetResponse to ResponseCallback.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading.Tasks;

namespace MivaDex.WebService
{
    public static class WebServiceManager
    {
        /// <summary>
        /// Receives the HTTP response, which may be an error response or null; nothing here closes
        /// it, so the receiver must.
        /// </summary>
        public delegate void WebServiceCallback(HttpWebResponse response);

        /// <summary>
        /// Bundles the pending request with the caller's callback so both reach ResponseCallback as
        /// the async state object.
        /// </summary>
        class WebRequestState
        {
            public HttpWebRequest request;
            public WebServiceCallback callback;
        }

        private const string _endpoint = "https://api.vendor.example/service/api/activation/activate";


        #region Client ID
        private const string _clientId = "desktop";
        #endregion

        public static void CallWebService(string strXMLInput, WebServiceCallback callback)
        {
            try
            {
                // ServicePointManager is process-wide, so this setting applies to every HTTPS
                // request in the process until the finally block resets it.
                ServicePointManager.ServerCertificateValidationCallback = new RemoteCertificateValidationCallback(CheckValidationResult);
                WebRequestState webrequest = new WebRequestState { request = GetWebRequest(strXMLInput), callback = callback };
                webrequest.request.BeginGetResponse(ResponseCallback, webrequest);
            }
            finally
            {
                ServicePointManager.ServerCertificateValidationCallback = null;
            }
        }

        private static void ResponseCallback(IAsyncResult result)
        {
            WebRequestState webrequest = result.AsyncState as WebRequestState;
            // EndGetResponse throws on HTTP or network failures; the error response, or null when
            // there is none, is then passed to the callback.
            HttpWebResponse response;
            try
            {
                response = webrequest.request.EndGetResponse(result) as HttpWebResponse;
            }
            catch (WebException ex)
            {
                response = ex.Response as HttpWebResponse;
            }
            // Runs on the thread that completes the asynchronous request; only WebException is
            // caught, so any other exception from EndGetResponse propagates out of this callback.
            webrequest.callback(response);
        }

        public static bool CallWebServiceAndWait(string strXMLInput, ref string strXMLOutput)
        {
            try
            {
                ServicePointManager.ServerCertificateValidationCallback = new RemoteCertificateValidationCallback(CheckValidationResult);
                HttpWebRequest request = GetWebRequest(strXMLInput);

                // FromAsync wraps the Begin/End pair, and Result blocks until the reply arrives;
                // failures, including HTTP error statuses, surface as an AggregateException, so
                // the method returns true only once the reply body has been read.
                using (HttpWebResponse response = Task<WebResponse>.Factory.FromAsync(request.BeginGetResponse,
                    request.EndGetResponse, null).Result as HttpWebResponse)
                {
                    using (StreamReader responseReader = new StreamReader(response.GetResponseStream()))
                    {
                        strXMLOutput = responseReader.ReadToEnd();
                        return true;
                    }
                }
            }
            finally
            {
                ServicePointManager.ServerCertificateValidationCallback = null;
            }
        }

        private static HttpWebRequest GetWebRequest(string strXMLInput)
        {
            #region Setup the WebRequest object
            // The environment variable MIVADEX_WEBSERVICE_ENDPOINT, when set, points the request at
            // another server (e.g. the local stand-in stubs/HelpService); otherwise the fixed endpoint.
            HttpWebRequest httpWebRequest = WebRequest.Create(Environment.GetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT") ?? _endpoint) as HttpWebRequest;
            httpWebRequest.Method = "POST";
            httpWebRequest.ContentType = "text/xml";

            // GetRequestStream opens the connection; closing the writer closes the request stream,
            // which must happen before the response is requested.
            StreamWriter streamWriter = new StreamWriter(httpWebRequest.GetRequestStream());

            streamWriter.Write(strXMLInput);
            streamWriter.Flush();
            streamWriter.Close();
            #endregion

            return httpWebRequest;
        }

        private static string GetMD5Hash(string strSource)
        {
            MD5CryptoServiceProvider objMD5 = new MD5CryptoServiceProvider();
            byte[] hashvalue = objMD5.ComputeHash(Encoding.UTF8.GetBytes(strSource));
            StringBuilder result = new StringBuilder();

            for (int i = 0; i < hashvalue.Length; i++)
            {
                result.Append(hashvalue[i].ToString("x2"));
            }

            return result.ToString();
        }

        /// <summary>
        /// Accepts the server certificate only when the platform reported no SSL policy errors.
        /// </summary>
        private static bool CheckValidationResult(object sender, X509Certificate cert, X509Chain chain, SslPolicyErrors errors)
        {
            return errors == SslPolicyErrors.None;
        }
    }
}
