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
}
} // end of namespace CVFileNaming
