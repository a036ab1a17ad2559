// Stand-in for LogicNP.EZShellExtensions (the shell-extension framework that lets Windows Explorer load a
// .NET context-menu extension). Only the members the 002 extension calls, plus the calls a host program
// uses to play Explorer's part: Initialize (the selected files), GetMenuItems, ExecuteMenuItem.
// Register/UnRegister write the COM class and the context-menu handler keys to the registry.
using System;
using System.Collections.Generic;
using Microsoft.Win32;

namespace LogicNP.EZShellExtensions
{
	[AttributeUsage(AttributeTargets.Class, AllowMultiple = true)]
	public class TargetExtensionAttribute : Attribute
	{
		public TargetExtensionAttribute(string extension, bool register)
		{
			Extension = extension;
			Register = register;
		}

		public string Extension { get; }
		public bool Register { get; }
	}

	public class ShellMenuItem
	{
		public ShellMenuItem(string caption, string verb, string helpString)
		{
			Caption = caption;
			Verb = verb;
			HelpString = helpString;
		}

		public string Caption { get; }
		public string Verb { get; }
		public string HelpString { get; }
	}

	public class ShellMenu
	{
		public List<ShellMenuItem> Items { get; } = new List<ShellMenuItem>();

		public ShellMenuItem AddItem(string caption, string verb, string helpString)
		{
			ShellMenuItem item = new ShellMenuItem(caption, verb, helpString);
			Items.Add(item);
			return item;
		}
	}

	public class GetMenuitemsEventArgs : EventArgs
	{
		public ShellMenu Menu { get; } = new ShellMenu();
	}

	public class ExecuteItemEventArgs : EventArgs
	{
		public ExecuteItemEventArgs(ShellMenuItem menuItem)
		{
			MenuItem = menuItem;
		}

		public ShellMenuItem MenuItem { get; }
	}

	public abstract class ContextMenuExtension
	{
		public string[] TargetFiles { get; private set; } = new string[0];

		protected virtual bool OnInitialize()
		{
			return true;
		}

		protected virtual void OnGetMenuItems(GetMenuitemsEventArgs e)
		{
		}

		protected virtual bool OnExecuteMenuItem(ExecuteItemEventArgs e)
		{
			return false;
		}

		// Explorer's part: the files the user right-clicked; false means the extension adds no items.
		public bool Initialize(params string[] targetFiles)
		{
			TargetFiles = targetFiles;
			return OnInitialize();
		}

		public ShellMenuItem[] GetMenuItems()
		{
			GetMenuitemsEventArgs e = new GetMenuitemsEventArgs();
			OnGetMenuItems(e);
			return e.Menu.Items.ToArray();
		}

		public bool ExecuteMenuItem(ShellMenuItem item)
		{
			return OnExecuteMenuItem(new ExecuteItemEventArgs(item));
		}

		public static void Register(Type t)
		{
			RegisterExtension(t);
		}

		public static void UnRegister(Type t)
		{
			UnRegisterExtension(t);
		}

		// HKCR\CLSID\{guid} names the class; HKCR\<ext>\shellex\ContextMenuHandlers\<class> points at it.
		protected static bool RegisterExtension(Type t)
		{
			string clsid = "{" + t.GUID.ToString().ToUpperInvariant() + "}";
			using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(@"CLSID\" + clsid))
			{
				key.SetValue("", t.FullName);
			}
			using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(@"CLSID\" + clsid + @"\InprocServer32"))
			{
				key.SetValue("", "mscoree.dll");
				key.SetValue("ThreadingModel", "Apartment");
				key.SetValue("Class", t.FullName);
				key.SetValue("Assembly", t.Assembly.FullName);
				key.SetValue("CodeBase", t.Assembly.Location);
			}
			foreach (TargetExtensionAttribute target in t.GetCustomAttributes(typeof(TargetExtensionAttribute), false))
			{
				if (target.Register)
				{
					using (RegistryKey key = Registry.ClassesRoot.CreateSubKey(HandlerKey(target.Extension, t)))
					{
						key.SetValue("", clsid);
					}
				}
			}
			return true;
		}

		protected static bool UnRegisterExtension(Type t)
		{
			foreach (TargetExtensionAttribute target in t.GetCustomAttributes(typeof(TargetExtensionAttribute), false))
			{
				Registry.ClassesRoot.DeleteSubKeyTree(HandlerKey(target.Extension, t), false);
			}
			Registry.ClassesRoot.DeleteSubKeyTree(@"CLSID\{" + t.GUID.ToString().ToUpperInvariant() + "}", false);
			return true;
		}

		static string HandlerKey(string extension, Type t)
		{
			return extension + @"\shellex\ContextMenuHandlers\" + t.FullName;
		}
	}
}
