namespace CVFileNaming
{
/// <summary>
/// Plain public fields with no validation; any int value, including negatives, is accepted.
/// </summary>
public class FileNamer
{
    public int FirstValue;
    public int SecondValue;
    public int ThirdValue;

    /// <summary>
    /// Gives the next candidate name for fileName in the same folder with extension ext (dot
    /// included): "a.pdf" becomes "a_CV1.pdf", "a_CV1.pdf" becomes "a_CV2.pdf", and so on.
    /// </summary>
    public static string MakeCVFilename(string fileName, string ext)
    {
        string dir = System.IO.Path.GetDirectoryName(fileName) ?? "";
        string name = System.IO.Path.GetFileNameWithoutExtension(fileName);
        int number = 0;
        int mark = name.LastIndexOf("_CV", System.StringComparison.Ordinal);
        if (mark >= 0 && int.TryParse(name.Substring(mark + 3), out number) && number > 0)
            name = name.Substring(0, mark);
        else
            number = 0;
        return System.IO.Path.Combine(dir, name + "_CV" + (number + 1) + ext);
    }
}
} // end of namespace CVFileNaming
