// Example for SolneLin: compresses a 3-page TIFF and a JPEG into one PDF, then decompresses the
// PDF to a TIFF. Usage: mono SolneLinExample.exe [folder] (the input images are made there).
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using BitMiracle.LibTiff.Classic;
using SolneLin;

static class Program
{
    static int Main(string[] args)
    {
        // With no argument the files go to the current folder, and CreateDirectory does nothing
        // when the folder already exists.
        string dir = args.Length > 0 ? args[0] : ".";
        Directory.CreateDirectory(dir);
        string tif = Path.Combine(dir, "input.tif"), jpg = Path.Combine(dir, "input.jpg");
        string pdf = Path.Combine(dir, "output.pdf"), outTif = Path.Combine(dir, "output.tif");
        MakeTiff(tif, 3);
        using (Bitmap page = MakePage("JPEG page")) page.Save(jpg, ImageFormat.Jpeg);

        // Both keys come from one seed, as the callers in pdfcrc and the GUI derive them.
        int seed = Environment.TickCount & 0xFFFF;
        // unchecked lets both hex constants, which are above int.MaxValue, become negative ints.
        // The seed keeps only the low 16 bits of TickCount, and ~seed also flips the high bits of
        // the second constant: for seed 1, key1 is 0x980FD232 and key2 is 0x569CDC87.
        int key1 = unchecked((int)0x980FD233) ^ seed, key2 = unchecked((int)0xA9632379) ^ ~seed;

        APICVistaPDFWriterNET writer = new APICVistaPDFWriterNET(key1, key2);
        // The || chain stops at the first call that fails, so the error read next is that call's.
        // A failed Open or AddFile means Close is never called.
        if (!writer.Open(pdf, "") || !writer.AddFile(tif, "") || !writer.AddFile(jpg, "") || !writer.Close())
            return Fail(writer.GetErrorString(writer.GetLastError()));
        Console.WriteLine("{0}: {1} pages", pdf, writer.NumPages());

        // The reader is given the same key pair as the writer.
        APICVistaPDFReaderNET reader = new APICVistaPDFReaderNET(key1, key2);
        if (!reader.Open(pdf, "") || !reader.SaveToFile(outTif, ""))
            return Fail(reader.GetErrorString(reader.GetLastError()));
        reader.Close();
        // LibTiff.NET reopens the result, so the printed page count comes from the file's
        // directories and not from the reader.
        using (Tiff t = Tiff.Open(outTif, "r"))
            Console.WriteLine("{0}: {1} pages", outTif, t.NumberOfDirectories());
        return 0;
    }

    static int Fail(string message)
    {
        Console.WriteLine("Error: " + message);
        return 1;
    }

    static Bitmap MakePage(string text)
    {
        // 425 by 550 pixels at 50 dpi makes an 8.5 by 11 inch page.
        Bitmap page = new Bitmap(425, 550, PixelFormat.Format24bppRgb);
        page.SetResolution(50, 50);
        using (Graphics g = Graphics.FromImage(page))
        {
            g.Clear(Color.White);
            g.DrawString(text, new Font(FontFamily.GenericSansSerif, 24), Brushes.Black, 40, 40);
        }
        return page;
    }

    // A grey multi-page TIFF written with LibTiff.NET (System.Drawing under Mono writes one page only).
    static void MakeTiff(string fileName, int pages)
    {
        using (Tiff tiff = Tiff.Open(fileName, "w"))
            for (int i = 0; i < pages; i++)
                using (Bitmap page = MakePage("TIFF page " + (i + 1)))
                {
                    tiff.SetField(TiffTag.IMAGEWIDTH, page.Width);
                    tiff.SetField(TiffTag.IMAGELENGTH, page.Height);
                    // One 8-bit sample with MINISBLACK makes a grey page, where 0 is black and 255
                    // is white.
                    tiff.SetField(TiffTag.SAMPLESPERPIXEL, 1);
                    tiff.SetField(TiffTag.BITSPERSAMPLE, 8);
                    tiff.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK);
                    tiff.SetField(TiffTag.COMPRESSION, Compression.LZW);
                    tiff.SetField(TiffTag.XRESOLUTION, 50.0);
                    tiff.SetField(TiffTag.YRESOLUTION, 50.0);
                    tiff.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH);
                    tiff.SetField(TiffTag.SUBFILETYPE, FileType.PAGE);
                    byte[] row = new byte[page.Width];
                    for (int y = 0; y < page.Height; y++)
                    {
                        // The page is drawn in black on white, so the green channel serves as the
                        // grey value.
                        for (int x = 0; x < page.Width; x++) row[x] = page.GetPixel(x, y).G;
                        tiff.WriteScanline(row, y);
                    }
                    // WriteDirectory finishes this page, and the next SetField calls start a new
                    // directory.
                    tiff.WriteDirectory();
                }
    }
}
