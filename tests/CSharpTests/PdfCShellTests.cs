/*
 * Drives the shell context-menu extension and checks which verbs it offers for a selection, what
 * it launches for a verb, and what it writes to and removes from the registry. Execute installs
 * the product's registry keys, runs one verb on a worker thread while a timer closes any window
 * that opens, and then deletes the keys again. A small shell script named pdfcrc.exe stands in for
 * the launched program and records the arguments it receives, so a test can read them back.
 */
using System;
using System.IO;
using System.Linq;
using System.Threading;
using Microsoft.Win32;
using Xunit;
using Extension = PdfCompressorContextMenu.PdfCompressorContextMenu.PdfCompressorContextMenu;

public class PdfCShellTests
{
    private const string ProductKey = @"Software\SolneLin Technologies\PdfCompressor DeskTop";

    static PdfCShellTests()
    {
        // Mono keeps its emulated registry under the folder this variable names, so pointing it at
        // a temporary folder keeps the tests' keys away from the user's own registry; a value
        // already set is left as it is.
        if (Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") == null)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "PdfCShellTests-registry"));
    }

    private static string[] Verbs(params string[] files)
    {
        Extension extension = new Extension();
        bool accepted = extension.Initialize(files);
        string[] verbs = extension.GetMenuItems().Select(m => m.Verb).ToArray();
        // A selection that Initialize rejects must produce no menu items, and the helper then
        // reports no verbs at all.
        Assert.True(accepted || verbs.Length == 0);
        return accepted ? verbs : new string[0];
    }

    // Installs ProgramDir (or only CurrentVersion when programDir is null) and runs the verb on the file,
    // closing any message box with a timer; returns the extension's result and the box's caption.
    private static Tuple<bool, string> Execute(string verb, string file, string programDir, bool install = true)
    {
        // Passing false means a missing key is not an error, so each run starts with no product
        // key, whatever an earlier run left.
        Registry.LocalMachine.DeleteSubKeyTree(ProductKey, false);
        if (install)
        {
            using (RegistryKey key = Registry.LocalMachine.CreateSubKey(ProductKey))
                key.SetValue("CurrentVersion", "1.0");
            if (programDir != null)
                using (RegistryKey key = Registry.LocalMachine.CreateSubKey(ProductKey + @"\1.0"))
                    key.SetValue("ProgramDir", programDir);
        }
        bool result = false;
        string caption = null;
        Thread thread = new Thread(() =>
        {
            // The timer is created on the same thread as the extension call because a Forms timer
            // ticks only through its own thread's message loop, such as the loop a modal box runs;
            // every 200 ms it records the caption of each open form and closes it.
            System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer { Interval = 200 };
            timer.Tick += (s, e) =>
            {
                foreach (System.Windows.Forms.Form form in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToArray())
                {
                    caption = form.Text;
                    form.Close();
                }
            };
            timer.Start();
            Extension extension = new Extension();
            extension.Initialize(file);
            result = extension.ExecuteMenuItem(extension.GetMenuItems().First(m => m.Verb == verb));
            timer.Stop();
        });
        thread.Start();
        // Fails the test if the verb has not returned within 30 seconds, for example when a box
        // stayed open.
        Assert.True(thread.Join(30000));
        Registry.LocalMachine.DeleteSubKeyTree(ProductKey, false);
        return Tuple.Create(result, caption);
    }

    private static string FakePdfcrcDir()
    {
        string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(dir);
        string exe = Path.Combine(dir, "pdfcrc.exe");
        // The script writes each argument on its own line into args.txt beside itself, so a test
        // can check how the extension passed them, including a path with a space.
        File.WriteAllText(exe, "#!/bin/sh\nprintf '%s\\n' \"$@\" > \"$(dirname \"$0\")/args.txt\"\n");
        System.Diagnostics.Process.Start("chmod", "+x \"" + exe + "\"").WaitForExit();
        return dir;
    }

    [Fact]
    public void MenuItemsFollowTheExtensionOfASingleSelectedFile()
    {
        foreach (string ext in new[] { ".tif", ".tiff", ".jpg", ".jpeg", ".bmp", ".gif", ".jp2", ".j2k", ".jpc", ".png", ".tga", ".wmf", ".pcx", ".ico", ".pnm", ".TIF" })
            Assert.Equal(new[] { "compress" }, Verbs("/scans/a" + ext));
        Assert.Equal(new[] { "compress", "decompress" }, Verbs("/scans/a.PDF"));
        Assert.Empty(Verbs("/scans/a.txt"));
        Assert.Empty(Verbs("/scans/a.tif", "/scans/b.pdf"));
    }

    [Fact]
    public void VerbsStartPdfcrcFromProgramDirWithTheFlagAndTheFile()
    {
        string dir = FakePdfcrcDir();
        string file = Path.Combine(dir, "my scan.pdf");
        // A successful launch returns true and opens no box, so the recorded caption stays null.
        Assert.Equal(Tuple.Create(true, (string)null), Execute("compress", file, dir));
        Assert.Equal(new[] { "/c", file }, File.ReadAllLines(Path.Combine(dir, "args.txt")));
        Assert.Equal(Tuple.Create(true, (string)null), Execute("decompress", file, dir));
        Assert.Equal(new[] { "/d", file }, File.ReadAllLines(Path.Combine(dir, "args.txt")));
    }

    [Fact]
    public void MissingInstallOrProgramShowsTheErrorBox()
    {
        string empty = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(empty);
        // With no product key, or with CurrentVersion but no ProgramDir, the verb fails and shows
        // a box captioned Error.
        Assert.Equal(Tuple.Create(false, "Error"), Execute("compress", "/scans/a.tif", null, install: false));
        Assert.Equal(Tuple.Create(false, "Error"), Execute("compress", "/scans/a.tif", null));
        // A ProgramDir without pdfcrc.exe in it still returns true, but shows a box with the
        // product's own caption.
        Assert.Equal(Tuple.Create(true, "ElbeVan PdfCompressor"), Execute("compress", "/scans/a.tif", empty));
    }

    [Fact]
    public void RegisterAddsTheHandlerForTifAndPdfAndUnRegisterRemovesIt()
    {
        string[] handlers = { @".tif\shellex\ContextMenuHandlers\" + typeof(Extension).FullName, @".pdf\shellex\ContextMenuHandlers\" + typeof(Extension).FullName };
        // Register should write, under both .tif and .pdf, a context-menu handler key named after
        // the extension class whose default value is the class GUID, plus a CLSID key whose
        // default value is the class's full name; UnRegister should remove all three.
        Extension.Register(typeof(object));
        foreach (string handler in handlers)
            using (RegistryKey key = Registry.ClassesRoot.OpenSubKey(handler))
                Assert.Equal("{0E202AE7-1782-4D70-B9E1-735335B1289F}", key.GetValue(""));
        using (RegistryKey key = Registry.ClassesRoot.OpenSubKey(@"CLSID\{0E202AE7-1782-4D70-B9E1-735335B1289F}"))
            Assert.Equal(typeof(Extension).FullName, key.GetValue(""));
        Extension.UnRegister(typeof(object));
        foreach (string handler in handlers)
            Assert.Null(Registry.ClassesRoot.OpenSubKey(handler));
        Assert.Null(Registry.ClassesRoot.OpenSubKey(@"CLSID\{0E202AE7-1782-4D70-B9E1-735335B1289F}"));
    }
}
