/*
 * Wraps a native reader object in a managed class and forwards each call to it. The constructor
 * copies a newly built native struct into unmanaged heap memory and keeps only the pointer. Every
 * instance method dereferences that pointer. String arguments are copied into temporary unmanaged
 * buffers, UTF-16 for the two-argument overloads and ANSI for the one-argument ones, and these
 * buffers are freed once the native call returns. Two plain classes hold document metadata and
 * image properties as public fields.
 */
using System;
using System.Runtime.InteropServices;

namespace SolneLin
{
	/// <summary>
	/// Holds document metadata as strings, with the dates kept unparsed, plus a one-byte Trapped
	/// value.
	/// </summary>
	public class InfoDataNET
	{
		public string Title;
		public string Author;
		public string Subject;
		public string KeyWords;
		public string Creator;
		public string Producer;
		public string CreationDate;
		public string ModifiedDate;
		public Byte Trapped;
	}


	/// <summary>
	/// Holds image properties as public integer fields plus a filter parameter string.
	/// </summary>
	public class ImageInfoNET
	{
		public int iWidth;
		public int iHeight;
		public int iNumComponents;
		public int iBitsPerComponent;
		public int iBitsPerPixel;
		public int iXResolution;
		public int iYResolution;
		public int iFilter;
		public int iColorSpace;
		public string sFilterParams;
	}


	public class APICVistaPDFReaderNET
	{
		/// <summary>
		/// Points to the native reader in unmanaged memory. It is set once in the constructor, and
		/// the garbage collector does not track it.
		/// </summary>
		unsafe APICVistaPDFReader * pAPI;

		public unsafe APICVistaPDFReaderNET(int MagicNum1, int MagicNum2)
		{
			// AllocHGlobal returns uninitialized memory sized to the native struct, and the next
			// line fills it with a struct constructed from the two arguments.
			pAPI = (APICVistaPDFReader*)Marshal.AllocHGlobal(sizeof(APICVistaPDFReader)).ToPointer();
			*pAPI = new APICVistaPDFReader(MagicNum1, MagicNum2);
		}

		public unsafe bool HasValidLicense()
		{
			return pAPI->HasValidLicense();
		}

		public unsafe bool Open(string FileName, string Options)
		{
			bool bRes = false;
			// StringToHGlobalUni makes a null-terminated UTF-16 copy, which is passed on as a
			// ushort pointer.
			IntPtr pInFileNameUnmanaged = Marshal.StringToHGlobalUni(FileName);
			IntPtr pOptionsUnmanaged = Marshal.StringToHGlobalUni(Options);

			ushort *pInFileName = (ushort*)pInFileNameUnmanaged.ToPointer();
			ushort *pOptions = (ushort*)pOptionsUnmanaged.ToPointer();

			bRes = pAPI->Open(pInFileName, pOptions);

			// The buffers are released right after the call, so the native side cannot use these
			// pointers once Open returns.
			Marshal.FreeHGlobal(pInFileNameUnmanaged);

			Marshal.FreeHGlobal(pOptionsUnmanaged);

			return bRes;
		}

		public unsafe bool IsOpen()
		{
			return pAPI->IsOpen();
		}

		public unsafe int NumPages()
		{
			return pAPI->NumPages();
		}

		public unsafe int CurPage()
		{
			return pAPI->CurPage();
		}

		public unsafe bool Next()
		{
			return pAPI->Next();
		}

		public unsafe bool Prev()
		{
			return pAPI->Prev();
		}

		public unsafe bool GoToPage(int iPageNumber)
		{
			return pAPI->GoToPage(iPageNumber);
		}

		public unsafe bool SaveToFile(string OutFileName, string Options)
		{
			bool bRes = false;
			IntPtr pOutFileNameUnmanaged = Marshal.StringToHGlobalUni(OutFileName);
			IntPtr pOptionsUnmanaged = Marshal.StringToHGlobalUni(Options);

			ushort *pOutFileName = (ushort*)pOutFileNameUnmanaged.ToPointer();
			ushort *pOptions = (ushort*)pOptionsUnmanaged.ToPointer();

			bRes = pAPI->SaveToFile(pOutFileName, pOptions);

			Marshal.FreeHGlobal(pOutFileNameUnmanaged);

			Marshal.FreeHGlobal(pOptionsUnmanaged);

			return bRes;
		}

		/// <summary>
		/// This overload converts the name through the system ANSI code page into an sbyte buffer
		/// instead of UTF-16.
		/// </summary>
		public unsafe bool SaveToFile(string OutFileName)
		{
			bool bRes = false;
			IntPtr pOutFileNameUnmanaged = Marshal.StringToHGlobalAnsi(OutFileName);
			sbyte *pOutFileName = (sbyte*)pOutFileNameUnmanaged.ToPointer();

			bRes = pAPI->SaveToFile(pOutFileName);

			Marshal.FreeHGlobal(pOutFileNameUnmanaged);

			return bRes;
		}

		public unsafe bool SavePageToFile(string OutFileName, string Options)
		{
			bool bRes = false;
			IntPtr pOutFileNameUnmanaged = Marshal.StringToHGlobalUni(OutFileName);
			IntPtr pOptionsUnmanaged = Marshal.StringToHGlobalUni(Options);

			ushort *pOutFileName = (ushort*)pOutFileNameUnmanaged.ToPointer();
			ushort *pOptions = (ushort*)pOptionsUnmanaged.ToPointer();

			bRes = pAPI->SavePageToFile(pOutFileName, pOptions);

			Marshal.FreeHGlobal(pOutFileNameUnmanaged);

			Marshal.FreeHGlobal(pOptionsUnmanaged);

			return bRes;
		}

		/// <summary>
		/// This overload uses the same ANSI marshalling as the one-argument SaveToFile.
		/// </summary>
		public unsafe bool SavePageToFile(string OutFileName)
		{
			bool bRes = false;
			IntPtr pOutFileNameUnmanaged = Marshal.StringToHGlobalAnsi(OutFileName);
			sbyte *pOutFileName = (sbyte*)pOutFileNameUnmanaged.ToPointer();

			bRes = pAPI->SavePageToFile(pOutFileName);

			Marshal.FreeHGlobal(pOutFileNameUnmanaged);

			return bRes;
		}

		public unsafe bool IsPageImageOnly()
		{
			return pAPI->IsPageImageOnly();
		}

		public unsafe int NumImages()
		{
			return pAPI->NumImages();
		}

		public unsafe bool Close()
		{
			return pAPI->Close();
		}

		public unsafe int GetLastError()
		{
			return pAPI->GetLastError();
		}

		public unsafe string GetErrorString(int errorCode)
		{
			// The char* string constructor copies characters up to the first zero character into a
			// new managed string.
			return new string((char *)pAPI->GetErrorString(errorCode));
		}

		/// <summary>
		/// This method is static, so it calls the native type directly and needs no constructed
		/// instance.
		/// </summary>
		unsafe public static string GetSupportedExtensions()
		{
			return new string (( char * )APICVistaPDFReader.GetSupportedExtensions());
		}
	}
}
