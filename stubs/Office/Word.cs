// Stand-in for Word automation (Microsoft.Office.Interop.Word), no COM: a document is a plain text
// file whose sections each start with a "[Section]" line (see Core.cs).
using System.Collections.Generic;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.Word
{
    public interface _Application
    {
        string Version { get; }
        Documents Documents { get; }
        void Quit(ref object SaveChanges, ref object OriginalFormat, ref object RouteDocument);
    }

    public interface Application : _Application
    {
    }

    public class ApplicationClass : Application
    {
        private readonly Documents documents = new Documents();

        public string Version
        {
            get { return typeof(ApplicationClass).Assembly.GetName().Version.ToString(); }
        }

        public Documents Documents
        {
            get { return documents; }
        }

        public void Quit(ref object SaveChanges, ref object OriginalFormat, ref object RouteDocument)
        {
            foreach (Document doc in documents.Items.ToArray())
            {
                doc.Close(ref SaveChanges, ref OriginalFormat, ref RouteDocument);
            }
        }
    }

    public class Documents
    {
        internal readonly List<Document> Items = new List<Document>();

        public Document Open(ref object FileName, ref object ConfirmConversions, ref object ReadOnly,
                             ref object AddToRecentFiles, ref object PasswordDocument, ref object PasswordTemplate,
                             ref object Revert, ref object WritePasswordDocument, ref object WritePasswordTemplate,
                             ref object Format, ref object Encoding, ref object Visible)
        {
            Document doc = new Document(this, (string)FileName);
            Items.Add(doc);
            return doc;
        }
    }

    public class Document
    {
        private readonly Documents documents;
        private readonly string path;
        internal readonly List<TextPart> Parts;

        internal Document(Documents documents, string path)
        {
            this.documents = documents;
            this.path = path;
            Parts = TextParts.Read(path, "Section");
            if (Parts.Count == 0)
            {
                Parts.Add(new TextPart());
            }
        }

        public Sections Sections
        {
            get { return new Sections(this); }
        }

        /// <summary>
        /// Does nothing in this stub, where Word recomputes the page layout.
        /// </summary>
        public void Repaginate()
        {
        }

        public void Close(ref object SaveChanges, ref object OriginalFormat, ref object RouteDocument)
        {
            // Only a boolean true saves here. Word also takes WdSaveOptions values such as
            // wdSaveChanges, which this stub treats as no.
            if (TextParts.IsTrue(SaveChanges))
            {
                TextParts.Write(path, "Section", Parts);
            }
            documents.Items.Remove(this);
        }
    }

    public class Sections
    {
        private readonly Document doc;

        internal Sections(Document doc)
        {
            this.doc = doc;
        }

        public int Count
        {
            get { return doc.Parts.Count; }
        }

        public Section Add(ref object Range, ref object Start)
        {
            // Range and Start are ignored, so the section always goes last; Word adds it at Range
            // when one is given.
            TextPart part = new TextPart();
            doc.Parts.Add(part);
            return new Section(doc, part);
        }

        public Section Item(int Index)
        {
            return new Section(doc, doc.Parts[Index - 1]);
        }
    }

    public class Section
    {
        private readonly Document doc;
        private readonly TextPart part;

        internal Section(Document doc, TextPart part)
        {
            this.doc = doc;
            this.part = part;
        }

        public Range Range
        {
            get { return new Range(doc, part); }
        }
    }

    public class Range
    {
        private readonly Document doc;
        private readonly TextPart part;

        internal Range(Document doc, TextPart part)
        {
            this.doc = doc;
            this.part = part;
        }

        // The file's text replaces the range's; its further sections follow this one.
        public void InsertFile(string FileName, ref object Range, ref object ConfirmConversions, ref object Link,
                               ref object Attachment)
        {
            // Word takes Range as a bookmark or part of the file; this stub ignores it and inserts
            // the whole file.
            List<TextPart> inserted = TextParts.Read(FileName, "Section");
            part.Lines = inserted.Count > 0 ? inserted[0].Lines : new List<string>();
            if (inserted.Count > 1)
            {
                doc.Parts.InsertRange(doc.Parts.IndexOf(part) + 1, inserted.GetRange(1, inserted.Count - 1));
            }
        }
    }
}
