using System;
using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet sent whole as the table-valued parameter of InsertElementChildren (column order = the table type).</summary>
    public class Ds_element_children : TypedDataSet
    {
        public TypedTable<DataRow> tbl_element_children_per_element { get; }

        public Ds_element_children()
        {
            tbl_element_children_per_element = Add<DataRow>("tbl_element_children_per_element", ("deviceID", typeof(Guid)), ("childID SubstationID", typeof(string)));
        }
    }
}
