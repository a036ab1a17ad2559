// Stand-in for PowerPoint automation (Microsoft.Office.Interop.PowerPoint), no COM: a presentation is
// a plain text file whose slides each start with a "[Slide]" line (see Core.cs).
using System.Collections.Generic;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.PowerPoint
{
    public interface _Application
    {
        string Version { get; }
        Presentations Presentations { get; }
        void Quit();
    }

    public interface Application : _Application
    {
    }

    public class ApplicationClass : Application
    {
        private readonly Presentations presentations = new Presentations();

        public string Version
        {
            // Gives this stub's assembly version rather than the installed PowerPoint's.
            get { return typeof(ApplicationClass).Assembly.GetName().Version.ToString(); }
        }

        public Presentations Presentations
        {
            get { return presentations; }
        }

        public void Quit()
        {
            presentations.Items.Clear();
        }
    }

    public class Presentations
    {
        internal readonly List<Presentation> Items = new List<Presentation>();

        public Presentation Open(string FileName, MsoTriState ReadOnly, MsoTriState Untitled, MsoTriState WithWindow)
        {
            Presentation presentation = new Presentation(this, FileName);
            Items.Add(presentation);
            return presentation;
        }
    }

    public class Presentation
    {
        private readonly Presentations presentations;
        private readonly string path;
        internal readonly List<TextPart> List;

        internal Presentation(Presentations presentations, string path)
        {
            this.presentations = presentations;
            this.path = path;
            List = TextParts.Read(path, "Slide");
        }

        public Slides Slides
        {
            get { return new Slides(this); }
        }

        public void Save()
        {
            TextParts.Write(path, "Slide", List);
        }

        public void Close()
        {
            presentations.Items.Remove(this);
        }
    }

    public class Slides
    {
        private readonly Presentation presentation;

        internal Slides(Presentation presentation)
        {
            this.presentation = presentation;
        }

        public int Count
        {
            get { return presentation.List.Count; }
        }

        // Inserts slides SlideStart..SlideEnd (from 1) of the file after slide Index; returns how many.
        public int InsertFromFile(string FileName, int Index, int SlideStart, int SlideEnd)
        {
            List<TextPart> inserted = TextParts.Read(FileName, "Slide");
            // A SlideEnd of -1, which PowerPoint takes as the last slide, gives a negative count
            // here, and GetRange throws.
            inserted = inserted.GetRange(SlideStart - 1, SlideEnd - SlideStart + 1);
            presentation.List.InsertRange(Index, inserted);
            return inserted.Count;
        }
    }
}
