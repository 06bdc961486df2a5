namespace SYBELIA
{
    /// <summary>Typed DataSet of an earlier setup; the form declares it but no code reads a table of it.</summary>
    public class DataSetPrevSetup : TypedDataSet
    {
    }
}
