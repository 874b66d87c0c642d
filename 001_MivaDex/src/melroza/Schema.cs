/*
 * Opens the embedded melroza.xsd resource as a new stream on each access, or null if the resource
 * is absent.
 */
using System.IO;
using System.Reflection;

namespace MivaDex.melroza
{
    public class Schema
    {
        private const string mcstrSchemaResource = "MivaDex.melroza.melroza.xsd";

        public static Stream Stream
        {
            get { return Assembly.GetExecutingAssembly().GetManifestResourceStream(mcstrSchemaResource); }
        }
    }
}
