/*
 * Wraps a native PDF writer object, reached through the pointer pAPI, in a managed class whose
 * methods each convert their arguments and forward them to one native entry point. Strings are
 * copied into unmanaged memory and passed as pointers, then freed once the call returns. File
 * names and the Open and AddFile options are copied as UTF-16, while page, stream and strip
 * options are copied as ANSI. Bitmaps go through BitmapToDIB, and the resulting buffer is released
 * with C_delete; byte arrays are pinned only for the length of the call. Every instance method
 * shares the pAPI set by the constructor and returns the native bool, int or uint unchanged.
 */
using System;
using System.Runtime.InteropServices;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;

namespace SolneLin
{
    public partial class APICVistaPDFWriterNET
    {
        /// <summary>
        /// Native writer instance used by every instance method; it is set once in the constructor
        /// and holds a null pointer when C_new returns null.
        /// </summary>
        private unsafe APICVistaPDFWriter* pAPI;

        public unsafe APICVistaPDFWriterNET(int MagicNum1, int MagicNum2)
        {
            // Storage comes from C_new and is handed to C_APICVistaPDFWriterCCI with both magic
            // numbers; the pointer that call returns, not pTemp, is what gets kept.
            APICVistaPDFWriter* pTemp = (APICVistaPDFWriter*)C_new(20);

            try
            {
                // A null allocation raises no exception: pAPI is simply stored as null.
                if (!(pTemp == (APICVistaPDFWriter*)(0)))
                {
                    this.pAPI = C_APICVistaPDFWriterCCI(pTemp, MagicNum1, MagicNum2);
                }
                else
                {
                    this.pAPI = (APICVistaPDFWriter*)(0);
                }
            }
            catch
            {
                // If native initialisation throws, the raw block is handed back through C_delete
                // before the exception is rethrown.
                C_delete(pTemp);
                throw;
            }
        }

        /// <summary>
        /// flagsToCheck is forwarded unchanged, and U1 marshals the result as a single byte.
        /// </summary>
        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool HasValidLicense(Int64 flagsToCheck)
        {
            return C_APICVistaPDFWriterCBBF(pAPI, flagsToCheck);
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool Open(String FileName, String Option)
        {
            char* pcOption;
            IntPtr pOption;
            char* pcFileName;
            IntPtr pFileName;
            bool Result;

            // Get pointer to UCS2 string.
            pFileName = Marshal.StringToHGlobalUni(FileName);
            // StringToHGlobalUni copies the text with a trailing null character; for a null string
            // it returns IntPtr.Zero, so a null pointer reaches the native call.
            pcFileName = (char*)pFileName.ToPointer();

            // Get pointer to UCS2 string.
            pOption = Marshal.StringToHGlobalUni(Option);
            pcOption = (char*)pOption.ToPointer();

            // Both buffers stay allocated until this call returns and are freed only afterwards.
            Result = C_APICVistaPDFWriterCBIIV(pAPI, pcFileName, pcOption);

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcFileName));

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcOption));

            return Result;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool AddFile(String FileName, String Options)
        {
            char* pcOption;
            IntPtr pOption;
            char* pcFileName;
            IntPtr pFileName;
            bool Result;

            // Get pointer to UCS2 string.
            pFileName = Marshal.StringToHGlobalUni(FileName);
            pcFileName = (char*)pFileName.ToPointer();

            // Get pointer to UCS2 string.
            pOption = Marshal.StringToHGlobalUni(Options);
            pcOption = (char*)pOption.ToPointer();

            // Mirrors Open, with the same UTF-16 conversion and freeing, but calls a different
            // native entry point.
            Result = C_APICVistaPDFWriterCBIGV(pAPI, pcFileName, pcOption);

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcFileName));

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcOption));

            return Result;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool AddPage(Bitmap oBitmap, String Options)
        {
            sbyte* pcOption;
            IntPtr pOption;
            bool Result;
            byte* pBitmapInfo;

            // Get pointer to ANSI string.
            pOption = Marshal.StringToHGlobalAnsi(Options);
            // Unlike Open and AddFile, page options are sent as single-byte ANSI text, so
            // characters outside the current code page may not come through as written.
            pcOption = (sbyte*)pOption.ToPointer();

            Result = false;
            pBitmapInfo = BitmapToDIB(oBitmap);
            // When BitmapToDIB yields null the native call is skipped and false is returned, but
            // the options buffer is still freed below.
            if (pBitmapInfo != null)
            {
                Result = C_APICVistaPDFWriterCBGV(pAPI, pBitmapInfo, pcOption);
                // The DIB buffer is released as soon as the native call returns.
                C_delete(pBitmapInfo);
            }

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcOption));

            return Result;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool AddMemoryStream(byte[] pTrMemory, int Memsize, String Streamtype, String Options)
        {
            sbyte* pcOption;
            IntPtr pOption;
            sbyte* pcStreamtype;
            IntPtr pStreamtype;
            bool Result;
            byte* pMemory;
            IntPtr pTemp;
            GCHandle gcMemory;

            // Get pointer to ANSI string.
            pStreamtype = Marshal.StringToHGlobalAnsi(Streamtype);
            pcStreamtype = (sbyte*)pStreamtype.ToPointer();

            // Get pointer to ANSI string.
            pOption = Marshal.StringToHGlobalAnsi(Options);
            pcOption = (sbyte*)pOption.ToPointer();

            // Get a gcHandle of the object. This will prevent garbage collection,
            // which would destroy our pointer. Pin indicates that we will use this
            // gcHandle to access the object directly.
            gcMemory = GCHandle.Alloc(pTrMemory, GCHandleType.Pinned);

            // Get a pointer to the object from gcHandle, then get a pointer to its array.
            pTemp = gcMemory.AddrOfPinnedObject();
            pMemory = (byte*)pTemp.ToPointer();

            // Memsize is passed as given and is never compared with pTrMemory.Length; the array
            // stays pinned only until gcMemory.Free runs below.
            Result = C_APICVistaPDFWriterCBGIPCPCV(pAPI, pMemory, Memsize, pcStreamtype, pcOption);

            // Return the object to the garbage-collected environment.
            gcMemory.Free();

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcOption));

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcStreamtype));

            return Result;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool InitStripPage(int iWidth, int iHeight, float fXRes, float fYRes, int iBitsPercomponent, int iNumstrips, String cOptions)
        {
            sbyte* pcOptions;
            IntPtr pOptions;
            bool Result;

            // Get pointer to ANSI string.
            pOptions = Marshal.StringToHGlobalAnsi(cOptions);
            pcOptions = (sbyte*)pOptions.ToPointer();

            // All numeric page parameters pass straight through, with no range check on the
            // managed side.
            Result = C_APICVistaPDFWriterCBIIFFIIPCV(pAPI, iWidth, iHeight, fXRes, fYRes, iBitsPercomponent, iNumstrips, pcOptions);

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcOptions));

            return Result;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool AddStrip(Bitmap oStripBitmap)
        {
            bool Result;
            byte* pBitmapInfo;

            // Each strip is converted the same way as in AddPage, and false is returned with no
            // native call when the conversion yields null.
            pBitmapInfo = BitmapToDIB(oStripBitmap);
            if (pBitmapInfo != null)
            {
                Result = C_APICVistaPDFWriterCBGV_AddStrip(pAPI, pBitmapInfo);
                C_delete(pBitmapInfo);

                return Result;
            }

            return false;
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool CloseStripPage()
        {
            // Pairs by name with InitStripPage; the managed class keeps no record of whether a
            // strip page is open.
            return C_APICVistaPDFWriterCBV_CloseStriPage(pAPI);
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool Close()
        {
            return C_APICVistaPDFWriterCBV(pAPI);
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool CloseMemory(ref uint Finalsize)
        {
            bool ret;

            // Runs the same native close as Close and then reads the final size, so Finalsize is
            // taken after closing and is assigned even when ret is false.
            ret = C_APICVistaPDFWriterCBV(pAPI);
            Finalsize = C_APICVistaPDFWriterQAUI(pAPI);

            return ret;
        }

        public unsafe int NumPages()
        {
            return C_APICVistaPDFWriterQAHV(pAPI);
        }

        [return: MarshalAs(UnmanagedType.U1)]
        public unsafe bool IsOpen()
        {
            return C_APICVistaPDFWriterCBV_ISOPEN(pAPI);
        }

        public unsafe int GetLastError()
        {
            return C_APICVistaPDFWriterQAHXZ(pAPI);
        }

        public unsafe String GetErrorString(int errorCode)
        {
            // new String(char*) copies up to the first null character, so the returned string no
            // longer refers to the native buffer.
            return new String(C_APICVistaPDFWriterQAPA_BDQAPAIZ(pAPI, errorCode));
        }

        public static unsafe String GetSupportedExtensions()
        {
            // Static, so it uses no pAPI and can be called before any writer is constructed.
            return new String(C_APICVistaPDFWriterSAPAXZ());
        }

        public unsafe int NumInputPages(String FileName)
        {
            char* pcFileName;
            IntPtr pFileName;
            int Result;

            // Get pointer to UCS2 string.
            pFileName = Marshal.StringToHGlobalUni(FileName);
            pcFileName = (char*)pFileName.ToPointer();

            // Uses the same UTF-16 conversion as Open and returns the native page count unchanged.
            Result = C_APICVistaPDFWriterCAHPA(pAPI, pcFileName);

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcFileName));

            return Result;
        }

        public unsafe uint GetFinalSize()
        {
            // This is the same native query that CloseMemory uses to fill Finalsize.
            return C_APICVistaPDFWriterQAUI(pAPI);
        }

    }
}
