// Stand-in for the native PDF reader engine that APICVistaPDFReaderNET (006) calls: the unmanaged
// struct APICVistaPDFReader (a handle into Engine's table). It opens a PDF with PDFsharp, walks its
// pages (1-based) and saves all pages or the current page to a file whose extension picks the
// format: tif (multi-page, LibTiff.NET), jpg/png/bmp/gif (one page), pdf. HasValidLicense always
// answers False.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using PdfSharp.Pdf;

namespace SolneLin
{
    internal class ReaderState
    {
        public int Error;
        public bool KeysOk;
        public PdfDocument Doc;
        public int Cur;
    }

    internal unsafe struct APICVistaPDFReader
    {
        private int handle;

        public APICVistaPDFReader(int MagicNum1, int MagicNum2)
        {
            ReaderState st = new ReaderState { KeysOk = Engine.KeysMatch(MagicNum1, MagicNum2) };
            if (!st.KeysOk) st.Error = Engine.BAD_MAGIC_NUMBER;
            handle = Engine.Add(st);
        }

        private ReaderState State => Engine.Get<ReaderState>(handle);

        // Every call below starts with the error cleared and returns false with it set.
        private ReaderState Begin(bool needOpen)
        {
            ReaderState st = State;
            st.Error = Engine.NO_ERROR;
            if (!st.KeysOk) st.Error = Engine.BAD_MAGIC_NUMBER;
            else if (needOpen && st.Doc == null) st.Error = Engine.UNINITIALIZED_WRITER;
            return st.Error == Engine.NO_ERROR ? st : null;
        }

        public bool HasValidLicense()
        {
            State.Error = Engine.LICENSE_NOT_FOUND;
            return false;
        }

        public bool Open(ushort* FileName, ushort* Options)
        {
            ReaderState st = Begin(false);
            if (st == null) return false;
            st.Doc = null;
            byte[] data = Engine.ReadInput(new string((char*)FileName), ref st.Error);
            if (data == null) return false;
            if (!Engine.IsPdf(data))
            {
                st.Error = Engine.INPUT_UNKNOWN_FORMAT;
                return false;
            }
            st.Doc = Engine.OpenPdf(data, ref st.Error);
            if (st.Doc == null) return false;
            st.Cur = 1;
            if (st.Doc.PageCount == 0) st.Error = Engine.EMPTY_FILE;
            return st.Error == Engine.NO_ERROR;
        }

        public bool IsOpen()
        {
            return State.Doc != null;
        }

        public int NumPages()
        {
            ReaderState st = State;
            return st.Doc == null ? 0 : st.Doc.PageCount;
        }

        public int CurPage()
        {
            ReaderState st = State;
            return st.Doc == null ? 0 : st.Cur;
        }

        public bool Next()
        {
            ReaderState st = Begin(true);
            return st != null && GoTo(st, st.Cur + 1);
        }

        public bool Prev()
        {
            ReaderState st = Begin(true);
            return st != null && GoTo(st, st.Cur - 1);
        }

        public bool GoToPage(int iPageNumber)
        {
            ReaderState st = Begin(true);
            return st != null && GoTo(st, iPageNumber);
        }

        private static bool GoTo(ReaderState st, int page)
        {
            if (page < 1 || page > st.Doc.PageCount)
            {
                st.Error = Engine.BAD_PARAM;
                return false;
            }
            st.Cur = page;
            return true;
        }

        public bool SaveToFile(ushort* OutFileName, ushort* Options)
        {
            return Save(new string((char*)OutFileName), false);
        }

        public bool SaveToFile(sbyte* OutFileName)
        {
            return Save(new string(OutFileName), false);
        }

        public bool SavePageToFile(ushort* OutFileName, ushort* Options)
        {
            return Save(new string((char*)OutFileName), true);
        }

        public bool SavePageToFile(sbyte* OutFileName)
        {
            return Save(new string(OutFileName), true);
        }

        // All pages (or the current one) to OutFileName. A one-page format gets the first page
        // of a multi-page document and the error COULD_NOT_OPEN_INPUT, which callers take as a
        // warning.
        private bool Save(string OutFileName, bool currentOnly)
        {
            ReaderState st = Begin(true);
            if (st == null) return false;
            int first = currentOnly ? st.Cur : 1, last = currentOnly ? st.Cur : st.Doc.PageCount;
            if (last < first)
            {
                st.Error = Engine.EMPTY_FILE;
                return false;
            }
            List<Bitmap> pages = new List<Bitmap>();
            try
            {
                if (Path.GetExtension(OutFileName).ToLowerInvariant() == ".pdf")
                {
                    using (PdfDocument output = new PdfDocument())
                    {
                        for (int i = first; i <= last; i++) output.AddPage(st.Doc.Pages[i - 1]);
                        output.Save(OutFileName);
                    }
                    return true;
                }
                for (int i = first; i <= last; i++)
                {
                    Bitmap page = Engine.PageImage(st.Doc.Pages[i - 1], ref st.Error);
                    if (page == null) return false;
                    pages.Add(page);
                    if (!Engine.IsTiff(OutFileName)) break;
                }
                if (!Engine.SaveImages(OutFileName, pages))
                {
                    st.Error = Engine.BAD_PARAM;
                    return false;
                }
            }
            catch (Exception)
            {
                st.Error = Engine.COULD_NOT_OPEN_OUTPUT;
                return false;
            }
            finally
            {
                foreach (Bitmap page in pages) page.Dispose();
            }
            if (last > first && !Engine.IsTiff(OutFileName))
            {
                st.Error = Engine.COULD_NOT_OPEN_INPUT;
                return false;
            }
            return true;
        }

        public bool IsPageImageOnly()
        {
            ReaderState st = Begin(true);
            return st != null && Engine.IsImageOnly(st.Doc.Pages[st.Cur - 1]);
        }

        public int NumImages()
        {
            ReaderState st = Begin(true);
            return st == null ? 0 : Engine.ImageCount(st.Doc.Pages[st.Cur - 1]);
        }

        public bool Close()
        {
            ReaderState st = Begin(true);
            if (st == null) return false;
            st.Doc = null;
            return true;
        }

        public int GetLastError()
        {
            return State.Error;
        }

        public char* GetErrorString(int errorCode)
        {
            return Engine.NativeString(Engine.ErrorText(errorCode));
        }

        public static char* GetSupportedExtensions()
        {
            return Engine.NativeString(Engine.Extensions);
        }
    }
}
