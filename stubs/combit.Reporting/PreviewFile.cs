// Stand-in for combit List & Label's PreviewFile: a print job's output file, to which the pages
// of other output files can be appended.
using System;
using System.IO;

namespace combit.Reporting
{
    public class PreviewFile : IDisposable
    {
        private readonly string fileName;
        private readonly bool readOnly;

        public PreviewFile(string fileName) : this(fileName, true) { }

        public PreviewFile(string fileName, bool readOnly)
        {
            if (!File.Exists(fileName)) throw new FileNotFoundException("Vorschaudatei fehlt.", fileName);
            this.fileName = fileName;
            this.readOnly = readOnly;
        }

        public void Append(PreviewFile other)
        {
            if (readOnly) throw new InvalidOperationException("Die Vorschaudatei ist schreibgeschützt geöffnet.");
            File.AppendAllText(fileName, File.ReadAllText(other.fileName));
        }

        public void Close() { }

        public void Dispose() { }
    }
}
