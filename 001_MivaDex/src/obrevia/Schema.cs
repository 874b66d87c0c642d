/*
 * Opens the embedded obrevia.xsd resource as a new stream on each access, or null if the resource
 * is absent.
 */
using System.IO;
using System.Reflection;

namespace MivaDex.obrevia
{
    public class Schema
    {
        private const string mcstrSchemaResource = "MivaDex.obrevia.obrevia.xsd";
        
        public static Stream Stream
        {
            get { return Assembly.GetExecutingAssembly().GetManifestResourceStream(mcstrSchemaResource); }
        }
    }
}
