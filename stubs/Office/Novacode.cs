// Stand-in for Novacode DocX (a .docx library not served here), over the served DocumentFormat.OpenXml:
// only the members NorlaVio calls. ReplaceText replaces text inside each run of the document body
// (a placeholder split across runs is not found).
using System.IO;
using DocumentFormat.OpenXml.Packaging;
using DocumentFormat.OpenXml.Wordprocessing;

namespace Novacode
{
    public class DocX
    {
        private readonly MemoryStream stream;

        private DocX(MemoryStream stream)
        {
            this.stream = stream;
        }

        public static DocX Load(string filename)
        {
            MemoryStream stream = new MemoryStream();
            byte[] bytes = File.ReadAllBytes(filename);
            stream.Write(bytes, 0, bytes.Length);
            return new DocX(stream);
        }

        public void ReplaceText(string searchValue, string newValue)
        {
            using (WordprocessingDocument doc = WordprocessingDocument.Open(stream, true))
            {
                foreach (Text text in doc.MainDocumentPart.Document.Body.Descendants<Text>())
                {
                    if (text.Text.Contains(searchValue)) text.Text = text.Text.Replace(searchValue, newValue ?? string.Empty);
                }
                doc.MainDocumentPart.Document.Save();
            }
        }

        public void SaveAs(string filename)
        {
            File.WriteAllBytes(filename, stream.ToArray());
        }
    }
}
