/*
 * Exercises the PDF writer and reader with keys built from one seed, on TIFF, JPEG, PNG, bitmap,
 * memory and strip input, checking page counts, page sizes, error codes and saved output. Each
 * test works in its own random temporary folder, which Dispose deletes with everything in it.
 * Input pages are told apart by width: the TIFF frames are 40, 50 and 60 wide and the JPEG 30, so
 * a width read back from an output page shows which input page it came from.
 */
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using BitMiracle.LibTiff.Classic;
using SolneLin;
using Xunit;

public class SolneLinTests : System.IDisposable
{
    // Both keys from one seed, as pdfcrc derives them.
    const int Seed = 4321;
    /// <summary>
    /// Key2 is built from the bitwise complement of the seed, not from the seed itself; passing
    /// Key1 twice fails the key check, as the last assertion of WriterErrorsAndEmptyOutput shows.
    /// </summary>
    static readonly int Key1 = unchecked((int)0x980FD233) ^ Seed, Key2 = unchecked((int)0xA9632379) ^ ~Seed;

    /// <summary>
    /// xUnit creates a new instance for each test, so every test gets a folder of its own.
    /// </summary>
    readonly string dir = Path.Combine(Path.GetTempPath(), "SolneLinTests", Path.GetRandomFileName());

    public SolneLinTests()
    {
        Directory.CreateDirectory(dir);
    }

    public void Dispose() => Directory.Delete(dir, true);

    string F(string name) => Path.Combine(dir, name);

    /// <summary>
    /// Every page is 50 pixels high, 24-bit RGB, filled with one color; only the width varies.
    /// </summary>
    static Bitmap Page(int width, Color color)
    {
        Bitmap page = new Bitmap(width, 50, PixelFormat.Format24bppRgb);
        using (Graphics g = Graphics.FromImage(page)) g.Clear(color);
        return page;
    }

    string Tiff3()
    {
        string name = F("in.tif");
        using (Tiff tiff = Tiff.Open(name, "w"))
            for (int i = 0; i < 3; i++)
            {
                // The frames are 40, 50 and 60 pixels wide, each 50 rows of zero bytes, which is
                // black in an 8-bit MINISBLACK image.
                int width = 40 + 10 * i;
                tiff.SetField(TiffTag.IMAGEWIDTH, width);
                tiff.SetField(TiffTag.IMAGELENGTH, 50);
                tiff.SetField(TiffTag.SAMPLESPERPIXEL, 1);
                tiff.SetField(TiffTag.BITSPERSAMPLE, 8);
                tiff.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK);
                tiff.SetField(TiffTag.SUBFILETYPE, FileType.PAGE);
                for (int y = 0; y < 50; y++) tiff.WriteScanline(new byte[width], y);
                // WriteDirectory ends the current frame, so the next loop pass starts a new page
                // of the file.
                tiff.WriteDirectory();
            }
        return name;
    }

    // A 4-page PDF: the three TIFF frames and a JPEG.
    string Pdf4()
    {
        string jpg = F("in.jpg"), pdf = F("four.pdf");
        using (Bitmap page = Page(30, Color.Red)) page.Save(jpg, ImageFormat.Jpeg);
        APICVistaPDFWriterNET writer = new APICVistaPDFWriterNET(Key1, Key2);
        Assert.True(writer.Open(pdf, "") && writer.AddFile(Tiff3(), "") && writer.AddFile(jpg, "") && writer.Close());
        return pdf;
    }

    [Fact]
    public void WriterMakesOnePdfPageForEachInputPageOfEveryKind()
    {
        // Pages expected in the output: 4 from the PDF, one each from the PNG file, the bitmap,
        // the PNG in memory and the strip page, so 8; the bitmap lands at page 6.
        string pdf4 = Pdf4(), png = F("in.png"), output = F("out.pdf");
        using (Bitmap page = Page(20, Color.Blue)) page.Save(png, ImageFormat.Png);
        byte[] memory = File.ReadAllBytes(png);
        APICVistaPDFWriterNET writer = new APICVistaPDFWriterNET(Key1, Key2);
        Assert.Equal(3, writer.NumInputPages(F("in.tif")));
        Assert.Equal(4, writer.NumInputPages(pdf4));
        Assert.True(writer.Open(output, ""));
        Assert.True(writer.AddFile(pdf4, ""));
        Assert.True(writer.AddFile(png, ""));
        using (Bitmap page = Page(60, Color.Green)) Assert.True(writer.AddPage(page, ""));
        Assert.True(writer.AddMemoryStream(memory, memory.Length, "png", ""));
        Assert.True(writer.InitStripPage(30, 50, 72, 72, 8, 2, ""));
        // One strip 30 by 50 fills the whole strip page set up by the call above.
        using (Bitmap strip = Page(30, Color.Black)) Assert.True(writer.AddStrip(strip));
        Assert.True(writer.CloseStripPage());
        uint size = 0;
        Assert.True(writer.CloseMemory(ref size));
        // The size that CloseMemory reports must equal the length of the file written to disk.
        Assert.Equal(new FileInfo(output).Length, size);
        Assert.Equal(8, writer.NumPages());
        Assert.Equal(8, writer.NumInputPages(output));
        Assert.Equal(60, writer.GetPageDib(output, 6).Width);
    }

    [Fact]
    public void WriterErrorsAndEmptyOutput()
    {
        File.WriteAllText(F("notes.txt"), "text");
        APICVistaPDFWriterNET writer = new APICVistaPDFWriterNET(Key1, Key2);
        Assert.True(writer.Open(F("out.pdf"), ""));
        // A missing input gives code 4 and a file that is neither an image nor a PDF gives 7;
        // counting the pages of that text file yields 0 and sets 7 again.
        Assert.False(writer.AddFile(F("missing.tif"), ""));
        Assert.Equal(4, writer.GetLastError());
        Assert.Equal("Could not open input file", writer.GetErrorString(4));
        Assert.False(writer.AddFile(F("notes.txt"), ""));
        Assert.Equal(7, writer.GetLastError());
        Assert.Equal(0, writer.NumInputPages(F("notes.txt")));
        Assert.Equal(7, writer.GetLastError());
        // Closing with no pages added fails and keeps the pending 7, and no output file is left
        // behind even though Open had checked that the path could be written.
        Assert.False(writer.Close());
        Assert.Equal(7, writer.GetLastError());
        Assert.False(File.Exists(F("out.pdf")));
        Assert.True(writer.Open(F("out.pdf"), ""));
        // An open that has no pages and no earlier error fails on Close with 10; a folder that
        // does not exist fails Open itself with 3.
        Assert.False(writer.Close());
        Assert.Equal(10, writer.GetLastError());
        Assert.False(writer.Open(F("no/such/dir/out.pdf"), ""));
        Assert.Equal(3, writer.GetLastError());
        Assert.Equal(22, new APICVistaPDFWriterNET(Key1, Key1).GetLastError());
    }

    [Fact]
    public void GetPageDibGivesTheInputPageOrNothing()
    {
        APICVistaPDFWriterNET writer = new APICVistaPDFWriterNET(Key1, Key2);
        string tif = Tiff3();
        // Page numbers start at 1, so page 2 is the 50-pixel frame; page 4 is past the end of the
        // 3-page TIFF and gives null with code 26.
        Assert.Equal(new Size(50, 50), writer.GetPageDib(tif, 2).Size);
        Assert.Null(writer.GetPageDib(tif, 4));
        Assert.Equal(26, writer.GetLastError());
        Assert.Null(writer.GetPageDib(F("missing.tif"), 1));
        Assert.Equal(4, writer.GetLastError());
    }

    [Fact]
    public void ReaderWalksThePages()
    {
        APICVistaPDFReaderNET reader = new APICVistaPDFReaderNET(Key1, Key2);
        Assert.True(reader.Open(Pdf4(), ""));
        Assert.Equal(4, reader.NumPages());
        // The reader starts on page 1; Prev on the first page and Next on the last return false,
        // and a GoToPage out of range leaves the current page unchanged.
        Assert.Equal(1, reader.CurPage());
        Assert.False(reader.Prev());
        Assert.True(reader.Next());
        Assert.True(reader.Next());
        Assert.True(reader.Prev());
        Assert.Equal(2, reader.CurPage());
        Assert.True(reader.GoToPage(4));
        Assert.False(reader.Next());
        Assert.False(reader.GoToPage(5));
        Assert.Equal(4, reader.CurPage());
        Assert.True(reader.Close());
    }

    [Fact]
    public void ReaderSavesAllPagesOrTheCurrentPage()
    {
        APICVistaPDFReaderNET reader = new APICVistaPDFReaderNET(Key1, Key2);
        Assert.True(reader.Open(Pdf4(), ""));
        // Saving to TIFF writes all four pages as four directories of one file.
        Assert.True(reader.SaveToFile(F("all.tif"), ""));
        using (Tiff tiff = Tiff.Open(F("all.tif"), "r")) Assert.Equal(4, tiff.NumberOfDirectories());
        // Saving to JPEG is expected to return false with code 4 and still leave the first page,
        // 40 wide, in the file.
        Assert.False(reader.SaveToFile(F("first.jpg"), ""));
        Assert.Equal(4, reader.GetLastError());
        using (Image jpg = Image.FromFile(F("first.jpg"))) Assert.Equal(40, jpg.Width);
        Assert.True(reader.GoToPage(3));
        Assert.True(reader.SavePageToFile(F("third.png"), ""));
        using (Image png = Image.FromFile(F("third.png"))) Assert.Equal(60, png.Width);
        // The one-argument overload saves the current page alone, so the new PDF has one page; the
        // same reader then opens it without being closed first.
        Assert.True(reader.SavePageToFile(F("third.pdf")));
        Assert.True(reader.Open(F("third.pdf"), ""));
        Assert.Equal(1, reader.NumPages());
    }

    [Fact]
    public void ReaderReportsAMissingFile()
    {
        APICVistaPDFReaderNET reader = new APICVistaPDFReaderNET(Key1, Key2);
        // A missing file fails Open with code 4 and leaves the reader closed.
        Assert.False(reader.Open(F("missing.pdf"), ""));
        Assert.Equal(4, reader.GetLastError());
        Assert.Equal("Could not open input file", reader.GetErrorString(4));
        Assert.False(reader.IsOpen());
    }
}
