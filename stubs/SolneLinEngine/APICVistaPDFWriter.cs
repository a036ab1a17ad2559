// Stand-in for the native PDF writer engine that APICVistaPDFWriterNET (004) calls: the native
// object APICVistaPDFWriter (a handle into Engine's table), the native helpers C_new, C_delete and
// BitmapToDIB, and the C_APICVistaPDFWriter... entry points. The output PDF is built with PDFsharp,
// one page per input page, and saved on Close. HasValidLicense always answers False.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using PdfSharp.Pdf;

namespace SolneLin
{
    internal struct APICVistaPDFWriter
    {
        public int Handle;
    }

    internal class WriterState
    {
        public int Error;
        public bool KeysOk;
        public string OutName;
        public PdfDocument Doc;
        public int Pages;
        public uint FinalSize;
        public Bitmap Strip;
        public int StripY;
    }

    public partial class APICVistaPDFWriterNET
    {
        private static unsafe void* C_new(int size)
        {
            return Marshal.AllocHGlobal(size).ToPointer();
        }

        private static unsafe void C_delete(void* p)
        {
            Marshal.FreeHGlobal(new IntPtr(p));
        }

        private static unsafe byte* BitmapToDIB(Bitmap oBitmap)
        {
            try { return oBitmap == null ? null : Engine.ToDIB(oBitmap); }
            catch (Exception) { return null; }
        }

        private static unsafe WriterState State(APICVistaPDFWriter* p)
        {
            return Engine.Get<WriterState>(p->Handle);
        }

        private static unsafe string Text(char* s) => s == null ? null : new string(s);

        private static unsafe string Text(sbyte* s) => s == null ? null : new string(s);

        // Every call below starts with the error cleared and returns false with it set.
        private static unsafe WriterState Begin(APICVistaPDFWriter* p, bool needOpen)
        {
            WriterState st = State(p);
            st.Error = Engine.NO_ERROR;
            if (!st.KeysOk) st.Error = Engine.BAD_MAGIC_NUMBER;
            else if (needOpen && st.Doc == null) st.Error = Engine.UNINITIALIZED_WRITER;
            return st.Error == Engine.NO_ERROR ? st : null;
        }

        private static unsafe APICVistaPDFWriter* C_APICVistaPDFWriterCCI(APICVistaPDFWriter* p, int MagicNum1, int MagicNum2)
        {
            WriterState st = new WriterState { KeysOk = Engine.KeysMatch(MagicNum1, MagicNum2) };
            if (!st.KeysOk) st.Error = Engine.BAD_MAGIC_NUMBER;
            p->Handle = Engine.Add(st);
            return p;
        }

        private static unsafe bool C_APICVistaPDFWriterCBBF(APICVistaPDFWriter* p, Int64 flagsToCheck)
        {
            State(p).Error = Engine.LICENSE_NOT_FOUND;
            return false;
        }

        private static unsafe bool C_APICVistaPDFWriterCBIIV(APICVistaPDFWriter* p, char* FileName, char* Option)
        {
            WriterState st = Begin(p, false);
            if (st == null) return false;
            string name = Text(FileName);
            if (!string.IsNullOrEmpty(name))
            {
                try
                {
                    bool existed = File.Exists(name);
                    using (new FileStream(name, FileMode.OpenOrCreate, FileAccess.Write)) { }
                    if (!existed) File.Delete(name);
                }
                catch (Exception)
                {
                    st.Error = Engine.COULD_NOT_OPEN_OUTPUT;
                    return false;
                }
            }
            st.OutName = name;
            st.Doc = new PdfDocument();
            // Of the options only "-acroversion N" is read: Acrobat N writes PDF 1.(N-1).
            string[] words = (Text(Option) ?? "").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            int at = Array.IndexOf(words, "-acroversion"), acro;
            if (at >= 0 && at + 1 < words.Length && int.TryParse(words[at + 1], out acro) && acro >= 3 && acro <= 8)
                st.Doc.Version = 9 + acro;
            st.Pages = 0;
            st.FinalSize = 0;
            return true;
        }

        private static unsafe bool Add(APICVistaPDFWriter* p, byte[] data)
        {
            WriterState st = State(p);
            if (data == null || !Engine.AddInput(st.Doc, data, ref st.Error)) return false;
            st.Pages = st.Doc.PageCount;
            return true;
        }

        private static unsafe bool C_APICVistaPDFWriterCBIGV(APICVistaPDFWriter* p, char* FileName, char* Options)
        {
            WriterState st = Begin(p, true);
            return st != null && Add(p, Engine.ReadInput(Text(FileName), ref st.Error));
        }

        private static unsafe bool C_APICVistaPDFWriterCBGV(APICVistaPDFWriter* p, byte* pBitmapInfo, sbyte* Options)
        {
            WriterState st = Begin(p, true);
            if (st == null) return false;
            using (Bitmap page = Engine.FromDIB(pBitmapInfo))
                Engine.AddImagePage(st.Doc, page, null);
            st.Pages = st.Doc.PageCount;
            return true;
        }

        private static unsafe bool C_APICVistaPDFWriterCBGIPCPCV(APICVistaPDFWriter* p, byte* pMemory, int Memsize, sbyte* Streamtype, sbyte* Options)
        {
            WriterState st = Begin(p, true);
            if (st == null) return false;
            if (Memsize <= 0)
            {
                st.Error = Engine.EMPTY_FILE;
                return false;
            }
            byte[] data = new byte[Memsize];
            Marshal.Copy(new IntPtr(pMemory), data, 0, Memsize);
            return Add(p, data);
        }

        private static unsafe bool C_APICVistaPDFWriterCBIIFFIIPCV(APICVistaPDFWriter* p, int iWidth, int iHeight, float fXRes, float fYRes, int iBitsPercomponent, int iNumstrips, sbyte* cOptions)
        {
            WriterState st = Begin(p, true);
            if (st == null) return false;
            if (iWidth < 1 || iHeight < 1)
            {
                st.Error = Engine.BAD_PARAM;
                return false;
            }
            st.Strip = new Bitmap(iWidth, iHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb);
            st.Strip.SetResolution(Engine.Dpi(fXRes), Engine.Dpi(fYRes));
            using (Graphics g = Graphics.FromImage(st.Strip)) g.Clear(Color.White);
            st.StripY = 0;
            return true;
        }

        private static unsafe bool C_APICVistaPDFWriterCBGV_AddStrip(APICVistaPDFWriter* p, byte* pBitmapInfo)
        {
            WriterState st = Begin(p, true);
            if (st == null) return false;
            if (st.Strip == null)
            {
                st.Error = Engine.BAD_PARAM;
                return false;
            }
            using (Bitmap strip = Engine.FromDIB(pBitmapInfo))
            using (Graphics g = Graphics.FromImage(st.Strip))
            {
                g.DrawImageUnscaled(strip, 0, st.StripY);
                st.StripY += strip.Height;
            }
            return true;
        }

        private static unsafe bool C_APICVistaPDFWriterCBV_CloseStriPage(APICVistaPDFWriter* p)
        {
            WriterState st = Begin(p, true);
            if (st == null) return false;
            if (st.Strip == null)
            {
                st.Error = Engine.BAD_PARAM;
                return false;
            }
            Engine.AddImagePage(st.Doc, st.Strip, null);
            st.Strip.Dispose();
            st.Strip = null;
            st.Pages = st.Doc.PageCount;
            return true;
        }

        // Saves the output (to the file, or to memory when Open had no name) and records its size.
        // PDFsharp cannot save a document without pages: that gives no output and EMPTY_FILE, or
        // the error of the last call when one is pending (an input that could not be added).
        private static unsafe bool C_APICVistaPDFWriterCBV(APICVistaPDFWriter* p)
        {
            int pending = State(p).Error;
            WriterState st = Begin(p, true);
            if (st == null) return false;
            PdfDocument doc = st.Doc;
            st.Doc = null;
            if (st.Pages == 0)
            {
                st.Error = pending != Engine.NO_ERROR ? pending : Engine.EMPTY_FILE;
                return false;
            }
            try
            {
                MemoryStream output = new MemoryStream();
                doc.Save(output, false);
                if (!string.IsNullOrEmpty(st.OutName)) File.WriteAllBytes(st.OutName, output.ToArray());
                st.FinalSize = (uint)output.Length;
                return true;
            }
            catch (Exception)
            {
                st.Error = Engine.COULD_NOT_CLOSE_OUTPUT;
                return false;
            }
        }

        private static unsafe uint C_APICVistaPDFWriterQAUI(APICVistaPDFWriter* p)
        {
            return State(p).FinalSize;
        }

        private static unsafe int C_APICVistaPDFWriterQAHV(APICVistaPDFWriter* p)
        {
            return State(p).Pages;
        }

        private static unsafe bool C_APICVistaPDFWriterCBV_ISOPEN(APICVistaPDFWriter* p)
        {
            return State(p).Doc != null;
        }

        private static unsafe int C_APICVistaPDFWriterQAHXZ(APICVistaPDFWriter* p)
        {
            return State(p).Error;
        }

        private static unsafe char* C_APICVistaPDFWriterQAPA_BDQAPAIZ(APICVistaPDFWriter* p, int errorCode)
        {
            return Engine.NativeString(Engine.ErrorText(errorCode));
        }

        private static unsafe char* C_APICVistaPDFWriterSAPAXZ()
        {
            return Engine.NativeString(Engine.Extensions);
        }

        private static unsafe int C_APICVistaPDFWriterCAHPA(APICVistaPDFWriter* p, char* FileName)
        {
            WriterState st = Begin(p, false);
            if (st == null) return 0;
            byte[] data = Engine.ReadInput(Text(FileName), ref st.Error);
            return data == null ? 0 : Math.Max(0, Engine.CountPages(data, ref st.Error));
        }

        // Page image (1-based) of an input file as a DIB in native memory, or null with the error set.
        private static unsafe byte* C_APICVistaPDFWriterGetPageDib(APICVistaPDFWriter* p, char* FileName, int Page)
        {
            WriterState st = Begin(p, false);
            if (st == null) return null;
            byte[] data = Engine.ReadInput(Text(FileName), ref st.Error);
            if (data == null) return null;
            using (Bitmap page = Engine.InputPageImage(data, Page, ref st.Error))
                return page == null ? null : Engine.ToDIB(page);
        }

        private static unsafe Image DIBToBitmap(byte* pBitmapInfo)
        {
            return Engine.FromDIB(pBitmapInfo);
        }
    }
}
