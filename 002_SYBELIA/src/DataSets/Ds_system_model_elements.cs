using System;
using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet sent whole as the table-valued parameter of InsertSystemElements (column order = the table type).</summary>
    public class Ds_system_model_elements : TypedDataSet
    {
        public TypedTable<DataRow> tbl_system_model_elements { get; }

        public Ds_system_model_elements()
        {
            tbl_system_model_elements = Add<DataRow>("tbl_system_model_elements", ("ID", typeof(Guid)), ("mapID modelType", typeof(string)),
                ("parentID", typeof(Guid)), ("downStreamPhase", typeof(string)), ("X Y", typeof(decimal)), ("SubstationID", typeof(string)), ("Lat Long", typeof(decimal)));
        }
    }
}
