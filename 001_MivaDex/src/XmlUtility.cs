using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Serialization;

namespace MivaDex
{
    public class XmlUtility
    {
        /// <summary>
        /// Case-insensitive, allows whitespace around the digits; only the first &lt;Database&gt;
        /// element in the text counts. Example: "&lt;database&gt; 12 &lt;/database&gt;" gives 12.
        /// </summary>
        private static readonly Regex mcobjVersion = new Regex(@"<Database>\s*(\d+)\s*</Database>", RegexOptions.IgnoreCase);

        #region Version Number
        /// <summary>
        /// Get the version number of the submitted XML string
        /// </summary>
        /// <param name="strXml">The XML to be examined</param>
        /// <returns>Returns NULL if the version number was not found.</returns>
        public static int? GetVersion(string strXml)
        {
            Match m = mcobjVersion.Match(strXml);

            if (!m.Success) return null;

            int res;
            // TryParse guards against digit runs too long for an int, e.g. "99999999999", which
            // return null instead of throwing.
            if (int.TryParse(m.Groups[1].Value, out res)) return res;

            return null;
        }
        #endregion

        #region Deserialize
        /// <summary>
        /// This method simply simplifies the interface for the XmlSerializer deserializer.
        /// </summary>
        /// <typeparam name="T">Specifies the datatype (and root element name) of the XML</typeparam>
        /// <param name="strXml">The XML to be deserialized</param>
        /// <returns>The resulting C# object</returns>
        public static T Deserialize<T>(string strXml)
        {
            XmlSerializer xs = new XmlSerializer(typeof(T));
            using (StringReader sr = new StringReader(strXml))
            {
                return (T)xs.Deserialize(sr);
            }
        }

        /// <summary>
        /// This method simply simplifies the interface for the XmlSerializer deserializer.
        /// </summary>
        /// <typeparam name="T">Specifies the datatype of the XML</typeparam>
        /// <param name="strXml">The XML to be deserialized</param>
        /// <param name="strElementName">The name of the XML root node element</param>
        /// <returns>The resulting C# object</returns>
        public static T Deserialize<T>(string strXml, string strElementName)
        {
            // Overrides the root element name, for data whose root differs from the name of type
            // T.
            XmlSerializer xs = new XmlSerializer(typeof(T), new XmlRootAttribute(strElementName));
            using (StringReader sr = new StringReader(strXml))
            {
                return (T)xs.Deserialize(sr);
            }
        }


        /// <summary>
        /// This method deserializes an XML document read from a stream into its corresponding C# object.
        /// </summary>
        /// <typeparam name="T">Specifies the datatype (and root element name) of the XML</typeparam>
        /// <param name="objStream">The input stream</param>
        /// <returns>The resulting C# object</returns>
        public static T Deserialize<T>(Stream objStream)
        {
            XmlSerializer xs = new XmlSerializer(typeof(T));
            return (T)xs.Deserialize(objStream);
        }
        #endregion

        #region Serialize
        /// <summary>
        /// This method simply simplifies the interface for the XmlSerializer serializer.
        /// </summary>
        public static string Serialize<T>(T obj)
        {
            XmlSerializer xs = new XmlSerializer(typeof(T));
            using (MemoryStream msSource = new MemoryStream())
            {
                XmlWriterSettings xws = new XmlWriterSettings();
                // Entitize writes line breaks inside text as character references so they survive
                // a later read unchanged.
                xws.NewLineHandling = NewLineHandling.Entitize;
                XmlWriter xw = XmlWriter.Create(msSource, xws);
                xs.Serialize(xw, obj);
                // Flush is needed before rewinding: the writer buffers output and msSource would
                // otherwise still be incomplete.
                xw.Flush();

                msSource.Position = 0;

                using (StreamReader srSource = new StreamReader(msSource))
                {
                    return srSource.ReadToEnd();
                }
            }
        }

        /// <summary>
        /// This method serializes a C# object into an XML document to an output stream.
        /// </summary>
        /// <typeparam name="T">Specifies the datatype (and root element name) of the XML</typeparam>
        /// <param name="obj">The object to be serialized</param>
        /// <param name="objStream">The output stream</param>
        /// <param name="blnCompact">Whether or not to use compact formatting for the resulting XML</param>
        public static void Serialize<T>(T obj, Stream objStream, bool blnCompact)
        {
            XmlSerializer xs = new XmlSerializer(typeof(T));
            XmlWriterSettings xws = new XmlWriterSettings
            {
                NewLineHandling = NewLineHandling.Entitize,
                Indent = !blnCompact,
                IndentChars = "    ",
                CloseOutput = false
            };

            using(XmlWriter w = XmlWriter.Create(objStream, xws))
            {
                xs.Serialize(w, obj);
                w.Flush();
                w.Close();
            }
        }
        #endregion
    }
}
