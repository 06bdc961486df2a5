using System;
using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the model elements sent to PYXIS; ElementGuid must stay at ordinal 6.</summary>
    public class Ds_Process_Elements : TypedDataSet
    {
        public TypedTable<DataRow> tbl_element_data { get; }

        public Ds_Process_Elements()
        {
            tbl_element_data = Add<DataRow>("tbl_element_data", ("ElementID ElementTypeID ElementPhase ParentElementID", typeof(string)),
                ("X_Coord Y_Coord", typeof(double)), ("ElementGuid ParentElementGuid", typeof(Guid)), ("Lat Long", typeof(double)), ("SubstationID", typeof(string)));
        }
    }
}
