/*
 * Merges the contents of a second Office file into a first one and saves the result over the
 * first, driven by three command-line arguments: destination path, merge path and a numeric type
 * code. Main sends code 1 to Excel, 4 to PowerPoint and 6 to Word. Each of these starts its own
 * application instance through COM interop, appends the merge file's content, saves, quits and
 * releases its COM references. Exit codes are 0 for success, 2 for bad arguments or an unknown
 * code, 3 for an empty application version, 4 when the application cannot start, and 1 when an
 * exception escapes. A separate XML merge combines two files through DataSet objects.
 */
using System; using Excel = Microsoft.Office.Interop.Excel; using Word = Microsoft.Office.Interop.Word; using PowerPoint = Microsoft.Office.Interop.PowerPoint;

using System.Data;

using System.Runtime.InteropServices;

using System.Xml;

internal class OfficeMerger
{
    /// <summary>
    /// Appends the whole merge file to the end of the destination document in a newly added
    /// section, then saves the destination in place.
    /// </summary>
    private static int MergeWord(string destinationFile, string mergeFile)
    {
        // Word's interop signatures take optional arguments as ref object, so Missing.Value is
        // passed by reference to leave each one at its default.
        object missing = System.Reflection.Missing.Value;
        object oFalse = false;
        object oTrue = true;
        Word.Application wordApp;
        try
        {
            wordApp = new Word.ApplicationClass();
        }
        catch (System.Exception)
        {
            // A Word instance that cannot be created is reported as code 4 instead of an
            // exception, so Main returns 4.
            return 4;
        }
        int retVal = 0;
        try
        {
            // Version and Quit are called through the underscore interface because Application
            // also exposes a Quit event, which makes a direct Quit call ambiguous.
            Word._Application _wordApp = wordApp;
            if (_wordApp.Version.Length > 0)
            {
                bool isOK = true;
                if (isOK)
                {
                    Word.Documents docs = _wordApp.Documents;
                    object fileName = destinationFile;
                    Word.Document doc = docs.Open(ref fileName,
                                                  ref missing, ref missing,
                                                  ref missing, ref missing,
                                                  ref missing, ref missing,
                                                  ref missing, ref missing,
                                                  ref missing, ref missing,
                                                  ref missing);
                    Word.Sections sections = doc.Sections;
                    // With no arguments the new section goes at the end of the document, and the
                    // next line picks it by Count because Sections is indexed from 1.
                    sections.Add(ref missing, ref missing);
                    Word.Section section = sections.Item(sections.Count);
                    Word.Range range = section.Range;
                    // The merge file's content goes into the new last section's range, so it
                    // follows all the existing content.
                    range.InsertFile(mergeFile, ref missing, ref missing, ref missing, ref missing);
                    doc.Repaginate();
                    // Passing true for SaveChanges writes the merged result back to
                    // destinationFile.
                    doc.Close(ref oTrue, ref missing, ref missing);
                    // References are released document first, then collection, so that no live
                    // reference keeps the Word process running.
                    Marshal.ReleaseComObject(doc);
                    doc = null;
                    Marshal.ReleaseComObject(docs);
                    docs = null;
                }
                else
                {
                    retVal = 3;
                }
            }
            else
            {
                retVal = 3;
            }
            // Quit does not save here because the document has already been saved and closed.
            _wordApp.Quit(ref oFalse, ref missing, ref missing);
        }
        catch (System.Exception)
        {
            // A merge that throws after the application has started still quits and releases it
            // before the error reaches Main.
            ((Word._Application)wordApp).Quit(ref oFalse, ref missing, ref missing);
            Marshal.ReleaseComObject(wordApp);
            throw;
        }
        Marshal.ReleaseComObject(wordApp);
        wordApp = null;
        return retVal;
    }

    /// <summary>
    /// Inserts every slide of the merge presentation after the destination's last slide and saves
    /// the destination in place.
    /// </summary>
    private static int MergePowerpoint(string destinationFile, string mergeFile)
    {
        PowerPoint.Application appPowerpoint;
        try
        {
            appPowerpoint = new PowerPoint.ApplicationClass();
        }
        catch (System.Exception)
        {
            return 4;
        }
        int retVal = 0;
        try
        {
            PowerPoint._Application _appPowerpoint = appPowerpoint;
            if (_appPowerpoint.Version.Length > 0)
            {
                bool isOK = true;
                if (isOK)
                {
                    PowerPoint.Presentations presentations = _appPowerpoint.Presentations;
                    // The three msoFalse values mean not read-only, not untitled and no window.
                    PowerPoint.Presentation presentation = presentations.Open(destinationFile, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse);
                    PowerPoint.Slides slides = presentation.Slides;
                    // The merge presentation is opened only so its slide count can be read for
                    // InsertFromFile.
                    PowerPoint.Presentation srcPresentation = presentations.Open(mergeFile, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoFalse);
                    // Slides 1 through the source count go after the slide at index Count. For
                    // example, a 5-slide destination and a 3-slide source give new slides 6 to 8.
                    slides.InsertFromFile(mergeFile, slides.Count, 1, srcPresentation.Slides.Count);
                    presentation.Save();
                    // The source closes without being saved, after the destination has been saved.
                    srcPresentation.Close();
                    presentation.Close();
                    Marshal.ReleaseComObject(presentation);
                    presentation = null;
                    Marshal.ReleaseComObject(srcPresentation);
                    srcPresentation = null;
                    Marshal.ReleaseComObject(slides);
                    slides = null;
                    Marshal.ReleaseComObject(presentations);
                    presentations = null;
                }
                else
                {
                    retVal = 3;
                }
            }
            else
            {
                retVal = 3;
            }
            _appPowerpoint.Quit();
        }
        catch (System.Exception)
        {
            // A merge that throws after the application has started still quits and releases it
            // before the error reaches Main.
            ((PowerPoint._Application)appPowerpoint).Quit();
            Marshal.ReleaseComObject(appPowerpoint);
            throw;
        }
        Marshal.ReleaseComObject(appPowerpoint);
        appPowerpoint = null;
        return retVal;
    }

    /// <summary>
    /// Copies the merge workbook's last worksheet to the end of the destination workbook, renames
    /// the copy, and saves the destination.
    /// </summary>
    private static int MergeExcel(string destinationFile, string mergeFile)
    {
        object oFalse = false;
        object oTrue = true;
        object missing = System.Type.Missing;
        Excel.Application appExcel;
        try
        {
            appExcel = new Excel.ApplicationClass();
        }
        catch (System.Exception)
        {
            return 4;
        }
        int retVal = 0;
        try
        {
            Excel._Application _appExcel = appExcel;
            if (_appExcel.Version.Length > 0)
            {
                bool isOK = true;
                if (isOK)
                {
                    // Keeps Excel hidden, since this runs as unattended automation.
                    _appExcel.Visible = false;
                    Excel.Workbooks workbooks = _appExcel.Workbooks;
                    Excel.Workbook workbook = workbooks.Open(destinationFile,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing,
                                                             missing);
                    Excel.Sheets sheets = workbook.Worksheets;
                    Excel.Worksheet sheetPrevious = (Excel.Worksheet)sheets.get_Item(sheets.Count);
                    // A destination with exactly one sheet has that sheet named Sheet1, matching
                    // the Sheet-plus-number naming given to the copied sheet.
                    if (sheets.Count == 1)
                    {
                        sheetPrevious.Name = "Sheet1";
                    }
                    Excel.Workbook srcWorkbook = workbooks.Open(mergeFile,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing,
                                                                missing);
                    Excel.Sheets srcSheets = srcWorkbook.Worksheets;
                    Excel.Worksheet srcSheet = (Excel.Worksheet)srcSheets.get_Item(srcSheets.Count);
                    // The Before argument is missing and After is the destination's last sheet, so
                    // the copy becomes the new last sheet.
                    srcSheet.Copy(missing, sheetPrevious);
                    Excel.Worksheet lastSheet = (Excel.Worksheet)sheets.get_Item(sheets.Count);
                    string sheetName = "Sheet";
                    // The name comes from the sheet count after the copy. For example, two sheets
                    // plus the copy gives 3 and the name Sheet3.
                    sheetName += System.Convert.ToString(sheets.Count, 10);
                    lastSheet.Name = sheetName;
                    // The source workbook closes with SaveChanges false, so it stays unchanged on
                    // disk.
                    srcWorkbook.Close(oFalse,
                        				missing,
                        				missing);
                    workbook.Save();
                    // The first true argument saves changes when closing, so the merged workbook
                    // is kept.
                    workbook.Close(oTrue,
                        			missing,
                        			oTrue);
                    Marshal.ReleaseComObject(workbook);
                    workbook = null;
                    Marshal.ReleaseComObject(srcWorkbook);
                    srcWorkbook = null;
                }
                else
                {
                    retVal = 3;
                }
            }
            else
            {
                return retVal = 3;
            }
            _appExcel.Quit();
        }
        catch (System.Exception)
        {
            // A merge that throws after the application has started still quits and releases it
            // before the error reaches Main.
            ((Excel._Application)appExcel).Quit();
            Marshal.ReleaseComObject(appExcel);
            throw;
        }
        Marshal.ReleaseComObject(appExcel);
        appExcel = null;
        return retVal;
    }

    /// <summary>
    /// Loads both XML files into DataSets, merges the source into the destination, and rewrites the
    /// destination file with the result.
    /// </summary>
    private static int MergeXml(string destinationFile, string mergeFile)
    {
        XmlTextReader destReader = new XmlTextReader(destinationFile);
        // A null resolver stops the readers from fetching external resources referenced in the
        // files.
        destReader.XmlResolver = null;
        XmlTextReader srcReader = new XmlTextReader(mergeFile);
        srcReader.XmlResolver = null;
        DataSet destDS = new DataSet();
        destDS.ReadXml(destReader);
        DataSet srcDS = new DataSet();
        srcDS.ReadXml(srcReader);
        // DataSet.Merge updates destination rows whose primary key matches a source row and
        // appends the remaining rows.
        destDS.Merge(srcDS);
        // Both readers are closed before the delete, because the destination reader still holds
        // that file open.
        destReader.Close();
        srcReader.Close();
        System.IO.File.Delete(destinationFile);
        destDS.WriteXml(destinationFile);
        return 0;
    }

    /// <summary>
    /// Office automation objects are apartment-threaded, so the main thread is marked as a
    /// single-threaded apartment.
    /// </summary>
    [STAThread]
    static int Main(string[] args)
    {
        try
        {
            // The arguments are destination path, merge path and type code, so fewer than three
            // returns 2.
            if (args.Length < 3)
            {
                return 2;
            }
            // Text that is not a base-10 integer makes the conversion throw, and the catch below
            // turns that into exit code 1.
            int type = System.Convert.ToInt32(args[2], 10);
            if (type == 1)
            {
                return OfficeMerger.MergeExcel(args[0], args[1]);
            }
            if (type == 4)
            {
                return OfficeMerger.MergePowerpoint(args[0], args[1]);
            }
            if (type == 6)
            {
                return OfficeMerger.MergeWord(args[0], args[1]);
            }
            // A numeric code other than 1, 4 or 6, such as 2, is reported as bad input with code
            // 2.
            return 2;
        }
        catch (System.Exception)
        {
        }
        // Reached only when something throws, including failures inside a merge after the
        // application has started; that application has then been quit and released.
        return 1;
    }
}
