using System;
using System.IO;
using CVFileNaming;

// Usage: FileNamerExample <existing file>: prints a free name for it in the same folder.
class Program
{
    static int Main(string[] args)
    {
        if (args.Length != 1)
        {
            Console.WriteLine("usage: FileNamerExample <file>");
            return 2;
        }
        string name = args[0];
        while (File.Exists(name))
            name = FileNamer.MakeCVFilename(name, Path.GetExtension(name));
        Console.WriteLine(name);
        return 0;
    }
}
