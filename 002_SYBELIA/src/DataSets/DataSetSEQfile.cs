using System.Data;
using System.Linq;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the model equipment file (.seq): its CSV fields by position, and its path.</summary>
    public class DataSetSEQfile : TypedDataSet
    {
        public TypedTable<DataRow> tbl_SEQ { get; }
        public TypedTable<DataRow> tbl_SEQPath { get; }

        public DataSetSEQfile()
        {
            tbl_SEQ = Add<DataRow>("tbl_SEQ", ("A1 A2 " + string.Join(" ", Enumerable.Range(3, 48).Select(i => "X" + i)), typeof(string)));
            tbl_SEQPath = Add<DataRow>("tbl_SEQPath", ("Path", typeof(string)));
        }
    }
}
