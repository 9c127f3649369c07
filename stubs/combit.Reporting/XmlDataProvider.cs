// Stand-in for combit List & Label's XmlDataProvider: reads the XML file whose elements a print
// job writes out as data.
using System.Xml.Linq;

namespace combit.Reporting.DataProviders
{
    public class XmlDataProvider
    {
        public XmlDataProvider(string fileName)
        {
            Document = XDocument.Load(fileName);
        }

        internal XDocument Document { get; }
    }
}
