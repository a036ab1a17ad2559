/*
 * Runs the merger program in-process on plain text files and checks what it writes back into the
 * destination file for each document type, plus its exit codes for bad arguments. Merge makes a
 * fresh temporary folder holding a destination file and a merge file, runs the program on the two,
 * and reads the destination back line by line. The third argument picks the application: the tests
 * use 6 for Word, 4 for PowerPoint and 1 for Excel.
 */
using System.IO;
using Xunit;

public class OfficeMergerTests
{
    private static int Run(params string[] args)
    {
        // Calls the assembly's entry point through reflection, passing all arguments as one string
        // array, so the program's Main must take string[] and return int.
        return (int)typeof(OfficeMerger).Assembly.EntryPoint.Invoke(null, new object[] { args });
    }

    private static string[] Merge(string dest, string merge, string type)
    {
        string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(dir);
        string destFile = Path.Combine(dir, "dest"), mergeFile = Path.Combine(dir, "merge");
        File.WriteAllText(destFile, dest);
        File.WriteAllText(mergeFile, merge);
        // The merged file is written; Mono's Marshal.ReleaseComObject then throws for the stand-in's objects.
        Run(destFile, mergeFile, type);
        // Only the Excel case runs a second time, and its test expects the result of both runs in
        // the destination.
        if (type == "1")
        {
            Run(destFile, mergeFile, type);
        }
        return File.ReadAllLines(destFile);
    }

    [Fact]
    public void WordAppendsTheMergeDocumentInANewLastSection()
    {
        Assert.Equal(new[] { "[Section]", "Hello", "[Section]", "World", "[Section]", "More" },
                     Merge("Hello\n", "World\n[Section]\nMore\n", "6"));
    }

    [Fact]
    public void PowerPointAppendsAllSlides()
    {
        Assert.Equal(new[] { "[Slide]", "One", "[Slide]", "Two", "[Slide]", "Three" },
                     Merge("[Slide]\nOne\n", "[Slide]\nTwo\n[Slide]\nThree\n", "4"));
    }

    [Fact]
    public void ExcelCopiesTheLastSheetAfterTheLastAndNamesItByCount()
    {
        // Merged twice: a single destination sheet is renamed Sheet1, a second merge keeps the names.
        Assert.Equal(new[] { "[Sheet] Sheet1", "1,2", "[Sheet] Sheet2", "5,6", "[Sheet] Sheet3", "5,6" },
                     Merge("[Sheet] Data\n1,2\n", "[Sheet] First\n3,4\n[Sheet] Last\n5,6\n", "1"));
    }

    [Fact]
    public void BadArgumentsGiveTheirExitCodes()
    {
        // Two arguments give exit code 2, as does the type 5, while a type that does not parse as
        // a number gives 1.
        Assert.Equal(2, Run("a", "b"));
        Assert.Equal(2, Run("a", "b", "5"));
        Assert.Equal(1, Run("a", "b", "x"));
    }
}
