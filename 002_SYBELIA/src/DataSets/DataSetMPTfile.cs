using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the line vertices (mid points) per section.</summary>
    public class DataSetMPTfile : TypedDataSet
    {
        public TypedTable<DataRow> Tbl_MPT { get; }

        public DataSetMPTfile()
        {
            Tbl_MPT = Add<DataRow>("Tbl_MPT", ("SectionName", typeof(string)), ("MidPointX MidPointY", typeof(double)));
        }
    }
}
