/*
 * Checks FileNamer.MakeCVFilename: it keeps the folder, swaps in the given extension and appends
 * _CV1, turns an existing _CV1 into _CV2, and treats a non-numeric suffix such as _CVx as part of
 * the base name.
 */
using System.IO;
using CVFileNaming;
using Xunit;

public class FileNamerTests
{
    [Fact]
    public void EachCallGivesTheNextNameInTheSameFolderWithTheExtension()
    {
        string first = FileNamer.MakeCVFilename(Path.Combine("docs", "a.tif"), ".pdf");
        Assert.Equal(Path.Combine("docs", "a_CV1.pdf"), first);
        Assert.Equal(Path.Combine("docs", "a_CV2.pdf"), FileNamer.MakeCVFilename(first, ".pdf"));
        Assert.Equal(Path.Combine("docs", "a_CVx_CV1.pdf"), FileNamer.MakeCVFilename(Path.Combine("docs", "a_CVx.pdf"), ".pdf"));
    }
}
