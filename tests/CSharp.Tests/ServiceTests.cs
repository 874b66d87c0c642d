/*
 * Tests the help lookup, the raw web-service call and the cloud download and delete of
 * transactions. StandIns.Start runs in the constructor, and since xUnit builds a new instance for
 * each test, it runs before every test. HelpManager answers through a callback, so LookupDesktop
 * turns that callback into a TaskCompletionSource result and waits for it. Two tests redirect
 * where a client connects, one through an environment variable and one through a private static
 * field reached by reflection. Each puts the old value back in a finally block so that later tests
 * see the usual endpoint.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Net;
using System.Threading.Tasks;
using System.Xml.Linq;
using AgExpert;
using MivaDex;
using MivaDex.WebService;
using Xunit;

namespace CSharp.Tests
{
    /// <summary>The calls to the help/activation service and to the cloud service, through the stand-ins.</summary>
    public class ServiceTests
    {
        public ServiceTests()
        {
            StandIns.Start();
        }

        /// <summary>
        /// The tuple is the URL and the error code the callback reports. If the callback never
        /// comes, the test fails after ten seconds instead of hanging.
        /// </summary>
        private static (string, HelpManager.ErrorCode?) LookupDesktop(string strCulture, string strKey)
        {
            var done = new TaskCompletionSource<(string, HelpManager.ErrorCode?)>();
            new HelpManager(new CultureInfo(strCulture), (url, err) => done.SetResult((url, err))).GetHelpURLDesktop(strKey);
            Assert.True(done.Task.Wait(10000), "no answer from the help service");
            return done.Task.Result;
        }

        [Fact]
        public void HelpManager_GetHelpURLDesktop_AnswersPerLanguage_ReportsUnknownScreen()
        {
            // The test expects a key with spaces around it to match, and an fr-CA culture to get
            // the French page. An empty key must give a page, not an error.
            Assert.Equal(("https://help.example/en/invoices", HelpManager.ErrorCode.Success), LookupDesktop("en-CA", " Invoices "));
            Assert.Equal(("https://help.example/fr/accueil", HelpManager.ErrorCode.Success), LookupDesktop("fr-CA", ""));
            Assert.Equal(("", HelpManager.ErrorCode.InvalidScreen), LookupDesktop("en-CA", "NoSuchScreen"));
        }

        [Fact]
        public void HelpManager_ServiceAnswersAnErrorStatus_ReportsException()
        {
            // The cloud stand-in answers a request without its login with 403, as a help server in trouble answers with an error.
            string strHelpUrl = Environment.GetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT");
            // Points the help client at the cloud service URL, so the lookup meets an error status
            // and must report Exception with an empty URL.
            Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", Environment.GetEnvironmentVariable("AGEXPERT_CLOUDSERVICE_URL"));
            try
            {
                Assert.Equal(("", HelpManager.ErrorCode.Exception), LookupDesktop("en-CA", "Invoices"));
            }
            finally
            {
                // Setting the saved value back also removes the variable when it was null before,
                // so later tests reach the help service again.
                Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", strHelpUrl);
            }
        }

        [Fact]
        public void WebServiceManager_CallWebServiceAndWait_ReturnsAnswer_ThrowsOnErrorStatus()
        {
            string strOutput = null;
            // The method returns true and fills strOutput through the ref parameter with an XML
            // answer whose EnglishURL element holds the page.
            Assert.True(WebServiceManager.CallWebServiceAndWait(
                "<HelpSystemLookupRequest><ProgramKey>1</ProgramKey><ScreenKey>Invoices</ScreenKey></HelpSystemLookupRequest>", ref strOutput));
            Assert.Equal("https://help.example/en/invoices", XDocument.Parse(strOutput).Root.Element("EnglishURL").Value);

            // An error status comes out as an AggregateException wrapping the WebException rather
            // than as false, and that exception's Response carries the 400 status.
            var ex = Assert.Throws<AggregateException>(() => WebServiceManager.CallWebServiceAndWait("not xml", ref strOutput));
            Assert.Equal(HttpStatusCode.BadRequest, ((HttpWebResponse)((WebException)ex.InnerException).Response).StatusCode);
        }

        [Fact]
        public void Cloud_GetTransactions_DownloadsStoredSet_DeleteTransactionsClearsIt()
        {
            // Stores one known income transaction for this user and farm id, so the download below
            // has a set to return.
            StandIns.Cloud.Store(StandIns.User, "YOUR_FARM_ID", new agx.Analyst
            {
                Version = new agx.Version { Database = "201401" },
                Transaction = new[] { new agx.Transaction { RowID = "1", TransactionType = agx.TransactionTypeEnum.Income,
                    TransactionDate = new DateTime(2024, 5, 1), Description = "Eggs", Amount = 3.25m } }
            }.Serialize());
            string strXml = null;

            Assert.Equal(HttpStatusCode.OK, Cloud.GetTransactions(StandIns.User, StandIns.Password, ref strXml));
            var tx = agx.Analyst.Deserialize(strXml).Transaction.Single();
            Assert.Equal(("Eggs", 3.25m), (tx.Description, tx.Amount));

            Assert.Equal(HttpStatusCode.OK, Cloud.DeleteTransactions(StandIns.User, StandIns.Password));
            // Once the set is deleted, the same download must answer NoContent instead of OK.
            Assert.Equal(HttpStatusCode.NoContent, Cloud.GetTransactions(StandIns.User, StandIns.Password, ref strXml));
        }

        [Fact]
        public void Cloud_NoServer_IsServiceUnavailable()
        {
            // A closed port on this machine stands for a machine without a network.
            var fldUrl = typeof(Cloud).Assembly.GetType("AgExpert.LorlemexCloudServices").GetField("webservice_d", BindingFlags.NonPublic | BindingFlags.Static);
            string strUrl = (string)fldUrl.GetValue(null), strXml = null;
            // The replacement value keeps the three format holes, since the field's value is used
            // as a format string.
            fldUrl.SetValue(null, "http://127.0.0.1:1/cloudas/rplus?a=m&u={0}&p={1}&pr={2}");
            try
            {
                Assert.Equal(HttpStatusCode.ServiceUnavailable, Cloud.GetTransactions(StandIns.User, StandIns.Password, ref strXml));
            }
            finally
            {
                // The field is static and lives for the whole test run, so other Cloud tests would
                // fail if it were not restored.
                fldUrl.SetValue(null, strUrl);
            }
        }

        [Fact]
        public void Cloud_BadLogin_IsForbidden()
        {
            string strXml = null;
            // A wrong password must give Forbidden for both the download and the delete, not an
            // exception.
            Assert.Equal(HttpStatusCode.Forbidden, Cloud.GetTransactions(StandIns.User, "wrong", ref strXml));
            Assert.Equal(HttpStatusCode.Forbidden, Cloud.DeleteTransactions(StandIns.User, "wrong"));
        }
    }
}
