using System;
using System.Runtime.InteropServices;
using System.Drawing;

namespace SolneLin
{
    public partial class APICVistaPDFWriterNET
    {
        /// <summary>
        /// Page image of an input file for the preview; Page is 1-based. Returns null on failure,
        /// with the error in GetLastError.
        /// </summary>
        public unsafe Image GetPageDib(String FileName, int Page)
        {
            char* pcFileName;
            IntPtr pFileName;
            byte* pBitmapInfo;
            Image Result = null;

            // Get pointer to UCS2 string.
            pFileName = Marshal.StringToHGlobalUni(FileName);
            pcFileName = (char*)pFileName.ToPointer();

            pBitmapInfo = C_APICVistaPDFWriterGetPageDib(pAPI, pcFileName, Page);
            if (pBitmapInfo != null)
            {
                Result = DIBToBitmap(pBitmapInfo);
                C_delete(pBitmapInfo);
            }

            // Free the string.
            Marshal.FreeHGlobal(new IntPtr(pcFileName));

            return Result;
        }
    }
}
