// Plays Explorer's part for the 002 context-menu extension: hands it the selected files, prints the menu
// items it adds and runs one verb.
// Usage: mono ShellHostExample.exe <file> [<file>...] [--run compress|decompress]
using System;
using System.Collections.Generic;
using System.IO;
using LogicNP.EZShellExtensions;
using Extension = PdfCompressorContextMenu.PdfCompressorContextMenu.PdfCompressorContextMenu;

static class Program
{
	static int Main(string[] args)
	{
		List<string> files = new List<string>();
		string verb = null;
		for (int i = 0; i < args.Length; i++)
		{
			if (args[i] == "--run" && i + 1 < args.Length)
				verb = args[++i];
			else
				files.Add(Path.GetFullPath(args[i]));
		}
		if (files.Count == 0)
		{
			Console.WriteLine("Usage: ShellHostExample.exe <file> [<file>...] [--run compress|decompress]");
			return 2;
		}

		Extension extension = new Extension();
		ShellMenuItem[] items = extension.Initialize(files.ToArray()) ? extension.GetMenuItems() : new ShellMenuItem[0];
		if (items.Length == 0)
			Console.WriteLine("(no menu items)");
		foreach (ShellMenuItem item in items)
			Console.WriteLine("{0} [{1}] - {2}", item.Caption, item.Verb, item.HelpString);

		if (verb == null)
			return 0;
		ShellMenuItem chosen = Array.Find(items, m => m.Verb == verb);
		if (chosen == null)
		{
			Console.WriteLine("'{0}' is not on the menu", verb);
			return 1;
		}
		bool handled = extension.ExecuteMenuItem(chosen);
		Console.WriteLine("{0}: {1}", verb, handled ? "handled" : "failed");
		return handled ? 0 : 1;
	}
}
