// Stand-in for Microsoft.Office.Interop.Word (Word automation, which needs Word installed).
// Only the members NorlaVio calls: open a document, print it and quit. With no Word here, Open
// checks that the file exists and PrintOut has no printer engine for .doc/.docx files.
using System.IO;

namespace Microsoft.Office.Interop.Word
{
    public interface _Application
    {
        void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null);
    }

    public class Application : _Application
    {
        public Application() { Documents = new Documents(); }
        public Documents Documents { get; private set; }
        public void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null) { }
    }

    public class Documents
    {
        public Document Open(object FileName, params object[] options)
        {
            string path = System.Convert.ToString(FileName);
            if (!File.Exists(path)) throw new FileNotFoundException("The document could not be found.", path);
            return new Document();
        }
    }

    public interface _Document
    {
        void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null);
    }

    public class Document : _Document
    {
        public void PrintOut() { }
        public void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null) { }
    }
}
