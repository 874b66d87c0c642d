/*
 * Validates XML text or a stream against one XSD schema and collects the problems as strings
 * instead of throwing. The constructor loads the schema into shared reader settings, whose handler
 * ValidationError sorts schema messages into the warning and error lists. Both public Validate
 * methods create a reader with those settings and pass it to the private Validate. That method
 * clears both lists and reads to the end, so each call replaces the previous results. Exceptions
 * from reading are caught and added as errors.
 */
using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Xml.Schema;
using System;

using MivaDex.obrevia;

namespace MivaDex
{
    public class XmlValidator
    {
        #region Variables
        List<string> mlstValidationWarnings = new List<string>();
        List<string> mlstValidationErrors = new List<string>();

        Stream mobjSchema;
        XmlReaderSettings mobjReaderSettings;
        #endregion

        #region Properties
        /// <summary>
        /// Returns the live list, whose contents change on the next Validate call.
        /// </summary>
        public List<string> Errors
        {
            get { return mlstValidationErrors; }
        }

        public List<string> Warnings
        {
            get { return mlstValidationWarnings; }
        }
        #endregion

        #region Constructors
        /// <summary>
        /// Uses the embedded obrevia schema by default.
        /// </summary>
        public XmlValidator() : this(Schema.Stream) { }

        public XmlValidator(Stream objSchema)
        {
            mobjSchema = objSchema;

            mobjReaderSettings = new XmlReaderSettings();
            mobjReaderSettings.ValidationType = ValidationType.Schema;
            // Keeps readers from closing the caller's stream, so a stream passed to
            // Validate(Stream) stays usable afterwards.
            mobjReaderSettings.CloseInput = false;

            mobjReaderSettings.ValidationEventHandler += ValidationError;

            // Rewinding requires a seekable stream and lets a stream that was read earlier still
            // load completely.
            mobjSchema.Position = 0;
            using (XmlReader xr = XmlReader.Create(objSchema))
            {
                mobjReaderSettings.Schemas.Add(string.Empty, xr);
            }
        }
        #endregion

        #region Public Validate Methods
        public void Validate(string strXML)
        {
            try
            {
                using (StringReader sr = new StringReader(strXML))
                {
                 using (XmlReader xr = XmlReader.Create(sr, mobjReaderSettings))
                    {
                        // Run validation
                        Validate(xr);
                    }
                }
            }
            catch (Exception e)
            {
                // There are errors which are not caught by the XmlException
                mlstValidationErrors.Add(e.Message);
            }
        }
     
        public void Validate(Stream objStream)
        {
            try
            {
                // Read the data from the stream
                objStream.Position = 0;
                using (XmlReader xr = XmlReader.Create(objStream, mobjReaderSettings))
                {
                    // Run validation
                    Validate(xr);
                }
            }
            catch (Exception e)
            {
                // There are errors which are not caught by the XmlException
                 mlstValidationErrors.Add(e.Message);
            }
        }
        #endregion

        #region Support
        private void Validate(XmlReader xr)
        {
            // Clear out the error arrays
            mlstValidationWarnings.Clear();
            mlstValidationErrors.Clear();
            // Reading every node drives validation: schema problems go to ValidationError without
            // stopping the loop, while a well-formedness error throws and ends the read at that
            // point.
            try
            {
                // read through the input searching for errors
                while (xr.Read());
                xr.Close();
            }
            catch (XmlException xe)
            {
                // This exception catches well-formedness errors only.
                mlstValidationErrors.Add(xe.Message);
            }
        }

        private void ValidationError(object sender, ValidationEventArgs e)
        {
            string strError = e.Message;

            if (e.Exception != null)
            {
                strError += string.Format(" ({0}, {1})", e.Exception.LineNumber, e.Exception.LinePosition);
            }
            else if (sender is IXmlLineInfo)
            {
                IXmlLineInfo info = (sender as IXmlLineInfo);
                if (info.HasLineInfo())
                {
                    strError += string.Format(" ({0}, {1})", info.LineNumber, info.LinePosition);
                }
            }

            // Every message that is not a warning counts as an error.
            if (e.Severity == XmlSeverityType.Warning)
            {
                mlstValidationWarnings.Add(strError);
            }
            else
            {
                mlstValidationErrors.Add(strError);
            }
        }
        #endregion
    }
}
