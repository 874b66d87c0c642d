/*
 * Wraps two calls to a cloud service behind the public Cloud class, which passes the credentials
 * on to LorlemexCloudServices. Download fills a URL template with the escaped user name, password
 * and farm id, and returns the UTF-8 response body through a ref string. Clear serializes an
 * Analyst that holds only a version and no transactions, escapes it and posts it as form data.
 * Both calls report their outcome only as an HttpStatusCode.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Net;
using System.IO;
using agx;

namespace AgExpert {
    static public class Cloud {
        /// <summary>
        /// XMLData is assigned only when the server answers 200 OK; on any other status it keeps
        /// the caller's value, so check the returned code first.
        /// </summary>
        static public System.Net.HttpStatusCode GetTransactions(string UserName, string Password, ref string XMLData) {
            return LorlemexCloudServices.Download(UserName, Password, ref XMLData);
        }

        static public System.Net.HttpStatusCode DeleteTransactions(string UserName, string Password) {
            return LorlemexCloudServices.Clear(UserName, Password);
        }
    }

    class ErrorAndMessage {
        public bool error;
        public ErrorCode errorCode;
    }

    static class LorlemexCloudServices {
        // The environment variable AGEXPERT_CLOUDSERVICE_URL, when set, points the templates below at
        // another server (e.g. the local stand-in stubs/CloudService).
        static internal string webservice_url = Environment.GetEnvironmentVariable("AGEXPERT_CLOUDSERVICE_URL") ?? "https://services.example:8444/cloudas/rplus";
        /// <summary>
        /// string.Format fills {0} with the escaped user name, {1} with the escaped password and
        /// {2} with farmname; webservice_url is read once, when the class initializes.
        /// </summary>
        static internal string webservice_lg = webservice_url + "?a=lg&u={0}&p={1}&nb=100&pg=1";
        static internal string webservice_d =  webservice_url + "?a=m&u={0}&p={1}&pr={2}&v=1&pg=1";
        static internal string webservice_up = webservice_url + "?a=um&u={0}&p={1}&pr={2}&n=0&v=1&pg=1";
        static internal string webservice_cu = webservice_url + "?a=cu&u=YOUR_SERVICE_USER&p=YOUR_SERVICE_PASSWORD&n=YOUR_APP_NAME&c=YOUR_CLIENT_CODE&u2={0}&p2={1}&v=1";
        static internal string farmname = "YOUR_FARM_ID";

        static internal Uri prepareDownloadUri(string username, string password) {
            string address;
            // Null credentials become empty strings, and escaping keeps characters such as & or =
            // in a password from breaking the query string.
            address = string.Format(webservice_d, Uri.EscapeDataString(username ?? ""), Uri.EscapeDataString(password ?? ""), farmname);
            return (new Uri(address));
        }

        static internal Uri prepareUploadUri( string username, string password) {
            string address;
            address = string.Format(webservice_up, Uri.EscapeDataString(username ?? ""), Uri.EscapeDataString(password ?? ""), farmname);
            return (new Uri(address));
        }

        /// <summary>
        /// For 4500 characters and chunkSize 2000 this gives 2000, 2000 and 500; 4000 characters
        /// give 2000, 2000 and an empty string; 1500 characters give the whole string and an empty
        /// string, because chunkSize shrinks to the length.
        /// </summary>
        public static IEnumerable<string> Split(this string str, int chunkSize) {
            List<string> chunks = new List<string>();
            if (str.Length < chunkSize)
                chunkSize = str.Length;
            chunks.AddRange(Enumerable.Range(0, str.Length / chunkSize).Select(i => str.Substring(i * chunkSize, chunkSize)));
            chunks.Add(str.Length % chunkSize > 0
                        ? str.Substring((str.Length / chunkSize) * chunkSize, str.Length - (str.Length / chunkSize) * chunkSize)
                        : string.Empty);
            return chunks;
        }

        static internal HttpStatusCode Download(string username, string password, ref string XMLData) { 
            try {
                WebRequest wr = WebRequest.Create(prepareDownloadUri(username, password));
                HttpWebResponse hwr;
                hwr = (HttpWebResponse)wr.GetResponse();
                
                if (hwr.StatusCode == HttpStatusCode.OK) {
                    StreamReader sr = new StreamReader(hwr.GetResponseStream(), Encoding.UTF8);     
                    XMLData = sr.ReadToEnd();
                    // An empty body is reported as 204 NoContent even though the server answered
                    // 200.
                    if (XMLData == "")
                        return HttpStatusCode.NoContent;
                }
                HttpStatusCode status = hwr.StatusCode;
                hwr.Close();

                return status;
            }
            catch (WebException wex) {
                // A null Response means no HTTP answer arrived, as on a connection failure, so it
                // is reported as 503; otherwise the server's error status is passed on.
                if (wex.Response == null)
                    return HttpStatusCode.ServiceUnavailable;
                return ((HttpWebResponse)wex.Response).StatusCode;
            }
        }

        static internal HttpStatusCode Clear(string username, string password) {
            Analyst xmlDoc = new Analyst();
            xmlDoc.Version = new agx.Version();
            xmlDoc.Version.Database = "201401";
            
            try {
                WebRequest wr = WebRequest.Create(prepareUploadUri(username, password));
                wr.Method = "POST";

                using (Stream dataStream = wr.GetRequestStream()) {
                    wr.ContentType = "application/x-www-form-urlencoded";
                    string postData = "&fmx=";
                    // XmlSerializer writing to a StringWriter declares utf-16 in the XML header,
                    // but the bytes are sent as UTF-8, so the declaration is rewritten to match.
                    string content = xmlDoc.Serialize().Replace("utf-16", "utf-8");
                    // The escaped chunks are joined after fmx= to form one form field that holds
                    // the whole document, and a trailing empty chunk adds nothing.
                    foreach (var chunk in content.Split(2000))
                        postData += Uri.EscapeDataString(chunk);

                    byte[] dataToPost = Encoding.UTF8.GetBytes(postData);
                    dataStream.Write(dataToPost, 0, dataToPost.Length);
                    dataStream.Close();
                }

                HttpWebResponse hwr = (HttpWebResponse)wr.GetResponse();
                StreamReader sr = new StreamReader(hwr.GetResponseStream());
                string response = sr.ReadToEnd();
                HttpStatusCode status = hwr.StatusCode;
                hwr.Close();

                return status;
            }
            catch (WebException wex) {
                if (wex.Response == null)
                    return HttpStatusCode.ServiceUnavailable;
                return ((HttpWebResponse)wex.Response).StatusCode;
            }
        }
    }

    enum ErrorCode {
        NoError = 0,
        NoInternetconnection = 1,
        InvalidUserNameOrPassword = 2,
        UserNeverSynced = 3
    }
}
