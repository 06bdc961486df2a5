using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the map setup (.sup): one row per setup constant, and the last setup path.</summary>
    public class DataSetSetup : TypedDataSet
    {
        public TypedTable<DataRow> DataTableSetup { get; }
        public TypedTable<DataRow> tbl_SetupPath { get; }

        public DataSetSetup()
        {
            DataTableSetup = Add<DataRow>("DataTableSetup", ("MapName Constant Value", typeof(string)), ("FieldOrConstant", typeof(bool)));
            DataTableSetup.Columns["FieldOrConstant"].DefaultValue = false; // a new setup's rows read as values, not fields
            tbl_SetupPath = Add<DataRow>("tbl_SetupPath", ("Path", typeof(string)));
        }
    }
}
