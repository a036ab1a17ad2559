/*
 * Adds right-click menu items for single image or PDF files that run pdfcrc.exe to compress or
 * decompress the selected file. When an item is chosen, the install folder is read from
 * HKEY_LOCAL_MACHINE in two steps: a CurrentVersion value names the subkey that holds ProgramDir.
 * The verb picks the /c or /d switch, and RunProcess starts the program hidden and waits until its
 * output ends. RegAccess wraps Microsoft.Win32 registry reads and writes behind Win32-style root
 * key constants.
 */
using System;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using System.IO;
using LogicNP.EZShellExtensions;
using System.Runtime.InteropServices;
using System.Diagnostics;

namespace PdfCompressorContextMenu.PdfCompressorContextMenu
{
	
	/// <summary>
	/// These extensions should match the cases in OnGetMenuItems, since a file with any other
	/// extension gets no items there.
	/// </summary>
	[TargetExtensionAttribute(".tif", true)]
	[TargetExtensionAttribute(".tiff", true)]
	[TargetExtensionAttribute(".jpg", true)]
	[TargetExtensionAttribute(".jpeg", true)]
	[TargetExtensionAttribute(".bmp", true)]
	[TargetExtensionAttribute(".gif", true)]
	[TargetExtensionAttribute(".jp2", true)]
	[TargetExtensionAttribute(".j2k", true)]
	[TargetExtensionAttribute(".jpc", true)]
	[TargetExtensionAttribute(".png", true)]
	[TargetExtensionAttribute(".tga", true)]
	[TargetExtensionAttribute(".wmf", true)]
	[TargetExtensionAttribute(".pcx", true)]
	[TargetExtensionAttribute(".ico", true)]
	[TargetExtensionAttribute(".pnm", true)]
	[TargetExtensionAttribute(".pdf", true)]
	[GuidAttribute("0E202AE7-1782-4d70-B9E1-735335B1289F")]
	[ComVisibleAttribute(true)]
	public class PdfCompressorContextMenu : ContextMenuExtension
	{
		
		public void a()
		{
		}
		
		/// <summary>
		/// Starts exe without a shell or window and reads its redirected standard output to the
		/// end, so the call blocks until the child closes that stream. Draining the pipe also keeps
		/// the child from stalling on a full output buffer. Close frees the handle without ending
		/// the process.
		/// </summary>
		public void RunProcess(string exe, string args)
		{
			Process proc;
			ProcessStartInfo start = new ProcessStartInfo(exe, args);
			
			start.CreateNoWindow = true;
			start.UseShellExecute = false;
			start.RedirectStandardOutput = true;
			proc = Process.Start(start);
			
			proc.StandardOutput.ReadToEnd();
			proc.Close();
		}
		
		/// <summary>
		/// Returns false when more than one file is selected and true otherwise. OnGetMenuItems
		/// repeats the same check before it reads TargetFiles[0].
		/// </summary>
		protected override bool OnInitialize()
		{
			if ((TargetFiles.Length > 1))
			{
				return false;
			}
			else
			{
				return true;
			}
		}
		
		protected override void OnGetMenuItems(GetMenuitemsEventArgs e)
		{
			if ((TargetFiles.Length > 1))
			{
				return;
			}
			// The extension is lowercased so that scan.JPG gives .jpg and still matches. A .pdf
			// gets both items, the other listed types get only compress, and an unlisted extension
			// adds nothing.
			string extensionflag = Strings.LCase(Path.GetExtension(TargetFiles[0]));
			switch (extensionflag) {
				case ".tif":
				case ".tiff":
				case ".jpg":
				case ".jpeg":
				case ".bmp":
				case ".gif":
				case ".jp2":
				case ".j2k":
				case ".jpc":
				case ".png":
				case ".tga":
				case ".wmf":
				case ".pcx":
				case ".ico":
				case ".pnm":
					e.Menu.AddItem("Compress with PdfCompressor", "compress", "Compress the file to PDF format using PdfCompressor\'s last used options");
					break;
				case ".pdf":
					e.Menu.AddItem("Compress with PdfCompressor", "compress", "Compress the file to PDF format using PdfCompressor\'s last used options");
					e.Menu.AddItem("Decompress with PdfCompressor", "decompress", "Decompress the file using PdfCompressor\'s last used options");
					break;
			}
		
		}
		
		/// <summary>
		/// Missing pdfcrc.exe shows a message and returns true. An empty CurrentVersion or
		/// ProgramDir falls through to the generic error box and returns false. A verb other than
		/// the two known ones returns true without running anything.
		/// </summary>
		protected override bool OnExecuteMenuItem(ExecuteItemEventArgs e)
		{
			int lhMainKey = RegAccess.HKEY_LOCAL_MACHINE;
			string registryDir;
			string CVDotNetLoc;
			string sSubkeyName = "Software\\SolneLin Technologies\\PdfCompressor DeskTop";
			string sValueName = "CurrentVersion";
			
			// QueryValue takes ref strings, so the key and value names are held in locals. It
			// returns an empty string when the key or value is missing, which is what the
			// comparison below tests for.
			CVDotNetLoc = Convert.ToString(RegAccess.QueryValue(lhMainKey, ref sSubkeyName, ref sValueName));
			
			if ((Strings.StrComp(CVDotNetLoc, "", CompareMethod.Binary) == 0))
			{
			}
			else
			{
				// The second lookup reads ProgramDir from the subkey named by the CurrentVersion
				// value, under the same root key.
				registryDir = @"Software\SolneLin Technologies\PdfCompressor DeskTop\" + CVDotNetLoc;
				lhMainKey = RegAccess.HKEY_LOCAL_MACHINE;
				sValueName = "ProgramDir";
				
				CVDotNetLoc = Convert.ToString(RegAccess.QueryValue(lhMainKey, ref registryDir, ref sValueName));
				
				if ((Strings.StrComp(CVDotNetLoc, "", CompareMethod.Binary) == 0))
				{
				}
				else if ((Strings.StrComp(e.MenuItem.Verb, "compress", CompareMethod.Binary) == 0))
				{
					string args;
					string path;
					path = Path.Combine(CVDotNetLoc, "pdfcrc.exe");
					if (!(File.Exists(path)))
					{
						Interaction.MsgBox("Cannot find program " + path, MsgBoxStyle.Critical, "ElbeVan PdfCompressor");
						return true;
					}
					// Quoting keeps a path with spaces as one argument, so a target of C:\My
					// Files\scan.png gives /c "C:\My Files\scan.png".
					args = "/c \"";
					args = args + TargetFiles[0] + "\"";
					
					RunProcess(path, args);
					return true;
				}
				else
				{
					if ((Strings.StrComp(e.MenuItem.Verb, "decompress", CompareMethod.Binary) == 0))
					{
						string path;
						string args;
						
						path = Path.Combine(CVDotNetLoc, "pdfcrc.exe");
						if (!(File.Exists(path)))
						{
							Interaction.MsgBox("Cannot find program " + path, MsgBoxStyle.Critical, "ElbeVan PdfCompressor");
							return true;
						}
						
						args = "/d \"";
						args = args + TargetFiles[0] + "\"";
						
						RunProcess(path, args);
					}
					return true;
				}
			}
			Interaction.MsgBox("An error has occurred.  You may need to reinstall ElbeVan PdfCompressor.  Please contact SOLNELIN support for assistance." + "", MsgBoxStyle.Critical, "Error");
			return false;
		}
		
		/// <summary>
		/// Runs during COM registration of the assembly. It registers this class by its own type
		/// and ignores the type passed in, and new hides the base member of the same name.
		/// </summary>
		[ComRegisterFunction()]
		public new static void Register(Type t)
		{
			RegisterExtension(typeof(PdfCompressorContextMenu));
		}
		[ComUnregisterFunction()]
		public new static void UnRegister(Type t)
		{
			UnRegisterExtension(typeof(PdfCompressorContextMenu));
		}
	}
}

namespace PdfCompressorContextMenu
{
	 /// <summary>
	 /// The root constants are the Win32 predefined key handle values, written with unchecked
	 /// because they exceed int.MaxValue. Only these four roots are mapped to Registry hives.
	 /// </summary>
	 static public class RegAccess
	{
		
        public const int REG_SZ = 1;
     
        public const int REG_BINARY = 3;
     
        public const int REG_DWORD = 4;

        public const int HKEY_CLASSES_ROOT = unchecked((int)0x80000000);

        public const int HKEY_CURRENT_USER = unchecked((int)0x80000001);

        public const int HKEY_LOCAL_MACHINE = unchecked((int)0x80000002);

        public const int HKEY_USERS = unchecked((int)0x80000003);

        public const short ERROR_NONE = 0;

        public const short ERROR_BADDB = 1;

        public const short ERROR_BADKEY = 2;

        public const short ERROR_CANTOPEN = 3;

        public const short ERROR_CANTREAD = 4;

        public const short ERROR_CANTWRITE = 5;

        public const short ERROR_OUTOFMEMORY = 6;

        public const short ERROR_ARENA_TRASHED = 7;

        public const short ERROR_ACCESS_DENIED = 8;

        public const short ERROR_INVALID_PARAMETERS = 87;

        public const short ERROR_NO_MORE_ITEMS = 259;

        public const short KEY_QUERY_VALUE = 1;

        public const short KEY_SET_VALUE = 2;

        public const short KEY_ALL_ACCESS = 63;
         
        public const short REG_OPTION_NON_VOLATILE = 0;
        
        /// <summary>
        /// Opens the subkey read-only and returns its value. GetValue's default gives an empty
        /// string for a missing value, just as a missing key does. The ref parameters are never
        /// reassigned.
        /// </summary>
        public static object QueryValue(int lhMainKey, ref string sSubkeyName, ref string sValueName)
        {
			object vstrretval = null;
			
			
			Microsoft.Win32.RegistryKey key = null;
			
			// An unmatched root leaves key null and yields "".
			switch (lhMainKey) {
				case HKEY_CLASSES_ROOT:
					key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(sSubkeyName, false);
					break;
				case HKEY_LOCAL_MACHINE:
					key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sSubkeyName, false);
					break;
				case HKEY_CURRENT_USER:
					key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sSubkeyName, false);
					break;
				case HKEY_USERS:
					key = Microsoft.Win32.Registry.Users.OpenSubKey(sSubkeyName, false);
					break;
			}
			
			
			
			if ((key == null))
			{
				
				vstrretval = "";
				
			}
			else
			{
				
				
		  
				vstrretval = key.GetValue(sValueName, "");
				
				
				key.Close();
				
			}
			
			
			return vstrretval;
		}
        
        /// <summary>
        /// Opens the subkey for writing and sets the value. It does not create a missing key: it
        /// returns false in that case, and also when SetValue throws. The key is closed on both the
        /// success and failure paths.
        /// </summary>
        public static bool SetKeyValue(int lhKey, ref string sSubkeyName, ref string sValueName, ref object vValueSetting, ref int lValueType)
        {
			bool blnretval;
			
			Microsoft.Win32.RegistryKey key = null;
			
			switch (lhKey) {
				case HKEY_CLASSES_ROOT:
					key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(sSubkeyName, true);
					break;
				case HKEY_LOCAL_MACHINE:
					key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(sSubkeyName, true);
					break;
				case HKEY_CURRENT_USER:
					key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sSubkeyName, true);
					break;
				case HKEY_USERS:
					key = Microsoft.Win32.Registry.Users.OpenSubKey(sSubkeyName, true);
					break;
			}
			
			
			
			if ((key == null))
			{
				
				
				blnretval = false;
				
			}
			else
			{
				
				
				try {
					// REG_SZ stores the value's ToString text. Other types are cast straight to
					// RegistryValueKind, whose numbers match the Win32 ones, so REG_BINARY 3
					// becomes Binary and REG_DWORD 4 becomes DWord.
					switch (lValueType) {
						case REG_SZ:
							key.SetValue(sValueName, vValueSetting.ToString(), Microsoft.Win32.RegistryValueKind.String);
							break;
						default:
							key.SetValue(sValueName, vValueSetting, (Microsoft.Win32.RegistryValueKind) lValueType);
							break;
					}
				}
					
				catch (Exception) {
					
					blnretval = false;
					
					key.Close();
					
					return blnretval;
					
				}
				
				blnretval = true;
				
				
				
				key.Close();
				
				
			}
			
			
			
			return blnretval;
		}
        
    }
}
