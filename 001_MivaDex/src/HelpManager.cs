/*
 * Asks a remote help lookup service for the help page address of a program screen and passes the
 * result to a callback given at construction. The public methods pick a program key and a screen
 * key, falling back to a per-program default screen. GetHelpURL posts them as a small XML request
 * through WebServiceManager. HandleResponse later parses the reply, picks the French or English
 * address by the stored culture, and reports it with an error code on whatever thread delivers the
 * response.
 */
using System;
using System.IO;
using System.Net;
using System.Xml;
using System.Xml.Linq;
using MivaDex.WebService;
using System.Globalization;

namespace MivaDex
{
    public class HelpManager
    {
        #region Public Variables
        /// <summary>
        /// Receives the found address, or an empty string when none was found, plus the reply's
        /// error code; the code is null when the reply had no recognized code.
        /// </summary>
        public delegate void HelpUrlFoundDelegate(string url, ErrorCode? err);

        public enum ErrorCode
        {
            Exception = -1,
            Success = 0,
            InvalidProgram = 13,
            InvalidScreen = 14,
            URLNotFound = 15
        }
        #endregion

        #region Private Variables
        /// <summary>
        /// Sent as the ProgramKey element; each pair of public methods uses one of these with its
        /// matching default screen key.
        /// </summary>
        private const string mcstrProgramKeyDesktop = "1";
        private const string mcstrProgramKeyMobile = "4";

        private const string mcstrDefaultScreenKeyDesktop = "Home";
        private const string mcstrDefaultScreenKeyMobile = "Help";

        private CultureInfo mobjCulture;
        private HelpUrlFoundDelegate mfncHelpUrlFound;
        #endregion

        #region Constructors
        public HelpManager(CultureInfo objCulture, HelpUrlFoundDelegate fncHelpUrlFound)
        {
            mobjCulture = objCulture;
            mfncHelpUrlFound = fncHelpUrlFound;
        }
        #endregion

        #region Public Methods
        public void GetHelpURLDesktop()
        {
            GetHelpURLDesktop(mcstrDefaultScreenKeyDesktop);
        }

        public void GetHelpURLDesktop(string key)
        {
            // A null key throws here; a blank or whitespace-only key becomes the desktop default
            // screen, otherwise surrounding spaces are trimmed.
            key = ((key.Trim().Length > 0) ? key.Trim() : mcstrDefaultScreenKeyDesktop);
            GetHelpURL(mcstrProgramKeyDesktop, key);
        }

        public void GetHelpURLMobile()
        {
            GetHelpURLMobile(mcstrDefaultScreenKeyMobile);
        }

        public void GetHelpURLMobile(string key)
        {
            key = ((key.Trim().Length > 0) ? key.Trim() : mcstrDefaultScreenKeyMobile);
            GetHelpURL(mcstrProgramKeyMobile, key);
        }
        #endregion

        #region Support Methods
        private void GetHelpURL(string strProgramKey, string strScreenKey)
        {
            // For the parameterless desktop call this builds
            // <HelpSystemLookupRequest><ProgramKey>1</ProgramKey><ScreenKey>Home</ScreenKey></HelpSystemLookupRequest>.
            string strRequest = new XDocument(new XElement("HelpSystemLookupRequest", 
                new XElement("ProgramKey", strProgramKey),
                new XElement("ScreenKey", strScreenKey)
            )).ToString();

            WebServiceManager.CallWebService(strRequest, HandleResponse);
        }

        private void HandleResponse(HttpWebResponse response)
        {
            string strURL = string.Empty;
            ErrorCode? enmError = null;

            try
            {
                using (StreamReader srResponse = new StreamReader(response.GetResponseStream()))
                {
                    string strResult = srResponse.ReadToEnd();

                    XmlDocument xd = new XmlDocument();
                    xd.LoadXml(strResult);

                    XmlNode xnCode = xd.SelectSingleNode("//ErrorCode");

                    if (xnCode != null)
                    {
                        // An empty ErrorCode element yields 0 and so counts as Success, while
                        // non-numeric text throws and is reported as Exception. A numeric code
                        // outside the enum, e.g. 7, leaves the error null and the address empty.
                        int intCode = xnCode.InnerText.AsInteger();
                        if (Enum.IsDefined(typeof(ErrorCode), intCode))
                        {
                            enmError = (ErrorCode)intCode;

                            if (enmError == ErrorCode.Success)
                            {
                                XmlNode xn;
                                // Only a French culture selects FrenchURL; every other language
                                // gets EnglishURL. A missing URL element still reports Success
                                // with an empty address.
                                if (mobjCulture.TwoLetterISOLanguageName == "fr")
                                {
                                    xn = xd.SelectSingleNode("//FrenchURL");
                                }
                                else
                                {
                                    xn = xd.SelectSingleNode("//EnglishURL");
                                }

                                if (xn != null)
                                {
                                    strURL = xn.InnerText;
                                }
                            }
                        }
                    }
                }
            }
            catch
            {
                // A null response fails on GetResponseStream and ends up here too, as do malformed
                // XML and read errors.
                enmError = ErrorCode.Exception;
            }
            finally
            {
                if (mfncHelpUrlFound != null)
                {
                    mfncHelpUrlFound(strURL, enmError);
                }
                // Closing in finally releases the connection even when the callback throws; a
                // failure with no response at all (network error) leaves nothing to close.
                if (response != null)
                {
                    response.Close();
                }
            }
        }
        #endregion
    }
}
