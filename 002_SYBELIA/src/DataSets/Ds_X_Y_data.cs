using System;
using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the consumer XY rows the data adapter inserts.</summary>
    public class Ds_X_Y_data : TypedDataSet
    {
        public TypedTable<DataRow> tbl_X_Y_Data { get; }

        public Ds_X_Y_data()
        {
            tbl_X_Y_Data = Add<DataRow>("tbl_X_Y_Data", ("LocationID", typeof(string)), ("modelGuidID parent_model_element_ID", typeof(Guid)),
                ("X Y", typeof(decimal)), ("SubstationID", typeof(string)), ("Lat Long", typeof(decimal)));
        }
    }
}
