// Stand-in for Excel automation (Microsoft.Office.Interop.Excel), no COM: a workbook is a plain text
// file whose sheets each start with a "[Sheet] name" line followed by the sheet's rows (see Core.cs).
using System;
using System.Collections.Generic;
using System.IO;
using Microsoft.Office.Core;

namespace Microsoft.Office.Interop.Excel
{
    public interface _Application
    {
        string Version { get; }
        bool Visible { get; set; }
        Workbooks Workbooks { get; }
        void Quit();
    }

    public interface Application : _Application
    {
    }

    public class ApplicationClass : Application
    {
        private readonly Workbooks workbooks = new Workbooks();

        public string Version
        {
            get { return typeof(ApplicationClass).Assembly.GetName().Version.ToString(); }
        }

        public bool Visible { get; set; }

        public Workbooks Workbooks
        {
            get { return workbooks; }
        }

        public void Quit()
        {
            workbooks.Items.Clear();
        }
    }

    public class Workbooks
    {
        internal readonly List<Workbook> Items = new List<Workbook>();

        public Workbook Open(string Filename, object UpdateLinks, object ReadOnly, object Format, object Password,
                             object WriteResPassword, object IgnoreReadOnlyRecommended, object Origin,
                             object Delimiter, object Editable, object Notify, object Converter, object AddToMru)
        {
            Workbook workbook = new Workbook(this, Filename);
            Items.Add(workbook);
            return workbook;
        }
    }

    public class Workbook
    {
        private readonly Workbooks workbooks;
        private readonly string path;
        internal readonly List<Worksheet> List = new List<Worksheet>();

        internal Workbook(Workbooks workbooks, string path)
        {
            this.workbooks = workbooks;
            this.path = path;
            foreach (TextPart part in TextParts.Read(path, "Sheet"))
            {
                List.Add(new Worksheet(this, part));
            }
            // A text file without sheet markers opens as one sheet named after the file.
            if (List.Count == 0)
            {
                List.Add(new Worksheet(this, new TextPart()));
            }
            if (List[0].Part.Name.Length == 0)
            {
                List[0].Part.Name = Path.GetFileNameWithoutExtension(path);
            }
        }

        public Sheets Worksheets
        {
            get { return new Sheets(this); }
        }

        public void Save()
        {
            TextParts.Write(path, "Sheet", List.ConvertAll(sheet => sheet.Part));
        }

        public void Close(object SaveChanges, object Filename, object RouteWorkbook)
        {
            if (TextParts.IsTrue(SaveChanges))
            {
                Save();
            }
            workbooks.Items.Remove(this);
        }
    }

    public class Sheets
    {
        private readonly Workbook workbook;

        internal Sheets(Workbook workbook)
        {
            this.workbook = workbook;
        }

        public int Count
        {
            get { return workbook.List.Count; }
        }

        public object get_Item(object Index)
        {
            // Only a 1-based number works here, because Convert.ToInt32 fails on a sheet name,
            // which Excel also accepts.
            return workbook.List[Convert.ToInt32(Index) - 1];
        }
    }

    public class Worksheet
    {
        private readonly Workbook workbook;
        internal readonly TextPart Part;

        internal Worksheet(Workbook workbook, TextPart part)
        {
            this.workbook = workbook;
            Part = part;
        }

        public string Name
        {
            get { return Part.Name; }
            set
            {
                // Excel throws a COMException here and also limits the name's length and
                // characters; this stub checks only for duplicates.
                if (workbook.List.Exists(sheet => sheet != this && string.Equals(sheet.Name, value, StringComparison.OrdinalIgnoreCase)))
                {
                    throw new ArgumentException("A sheet named " + value + " already exists.");
                }
                Part.Name = value;
            }
        }

        // Copies the sheet into the workbook of Before or After, next to that sheet.
        public void Copy(object Before, object After)
        {
            // With neither Before nor After this stub fails, where Excel copies the sheet into a
            // new workbook. The copy also keeps its name, where Excel adds a suffix such as "
            // (2)".
            Worksheet at = After as Worksheet ?? (Worksheet)Before;
            TextPart copy = new TextPart { Name = Part.Name, Lines = new List<string>(Part.Lines) };
            at.workbook.List.Insert(at.workbook.List.IndexOf(at) + (at == After ? 1 : 0), new Worksheet(at.workbook, copy));
        }
    }
}
