// Stand-in for the shared Office library (office.dll, Microsoft.Office.Core): MsoTriState, and the
// plain text file form that the Word, Excel and PowerPoint stand-ins read and write. Each part of a
// file (Word section, Excel sheet, PowerPoint slide) starts with a marker line "[Kind]" or
// "[Kind] name"; lines before the first marker form a first part without a name.
using System.Collections.Generic;
using System.IO;

namespace Microsoft.Office.Core
{
    public enum MsoTriState
    {
        msoFalse = 0
    }

    internal class TextPart
    {
        public string Name = "";
        public List<string> Lines = new List<string>();
    }

    internal static class TextParts
    {
        public static List<TextPart> Read(string path, string kind)
        {
            string marker = "[" + kind + "]";
            List<TextPart> parts = new List<TextPart>();
            foreach (string line in File.ReadAllLines(path))
            {
                if (line.StartsWith(marker))
                {
                    parts.Add(new TextPart { Name = line.Substring(marker.Length).Trim() });
                }
                else
                {
                    if (parts.Count == 0)
                    {
                        parts.Add(new TextPart());
                    }
                    parts[parts.Count - 1].Lines.Add(line);
                }
            }
            return parts;
        }

        public static void Write(string path, string kind, IEnumerable<TextPart> parts)
        {
            List<string> lines = new List<string>();
            foreach (TextPart part in parts)
            {
                lines.Add(("[" + kind + "] " + part.Name).TrimEnd());
                lines.AddRange(part.Lines);
            }
            File.WriteAllLines(path, lines);
        }

        public static bool IsTrue(object value)
        {
            return value is bool && (bool)value;
        }
    }
}
