using System;
using System.Data;
using System.Linq;

namespace SYBELIA
{
    /// <summary>
    /// Typed DataSet of the compiled model: tbl_STD (A0-A8, X9-X34, Lat, Long in that order), the
    /// section end points (tbl_coords), the switch halves and the consumer-to-primary list. The
    /// relation tbl_coords_tbl_STD gives, for a section, the rows whose X (A6) equals its start X.
    /// </summary>
    public class DataSetSTDfile : TypedDataSet
    {
        public TypedTable<DataRow> tbl_STD { get; }
        public TypedTable<tbl_coordsRow> tbl_coords { get; }
        public TypedTable<tbl_SwitchesRow> tbl_Switches { get; }
        public TypedTable<DataRow> tbl_ConToPC { get; }

        public DataSetSTDfile()
        {
            tbl_STD = Add<DataRow>("tbl_STD", ("A0", typeof(int)), ("A1 A2 A3 A4 A5", typeof(string)), ("A6 A7", typeof(decimal)),
                ("A8 " + string.Join(" ", Enumerable.Range(9, 26).Select(i => "X" + i)), typeof(string)), ("Lat Long", typeof(double)));
            tbl_coords = Add<tbl_coordsRow>("tbl_coords", ("SectionName", typeof(string)),
                ("FromPointX FromPointY ToPointX ToPointY", typeof(decimal)), ("ConPhase SectionParent", typeof(string)));
            tbl_Switches = Add<tbl_SwitchesRow>("tbl_Switches", ("A0", typeof(int)), ("A1 A2 A3 A4 A5", typeof(string)), ("A6 A7", typeof(decimal)),
                ("A8 X9 X10 X11", typeof(string)));
            tbl_ConToPC = Add<DataRow>("tbl_ConToPC", ("SubTracker PCSectionName_ConParent ConSectionName ConBillingCode", typeof(string)));
            Relations.Add("tbl_coords_tbl_STD", tbl_coords.Columns["FromPointX"], tbl_STD.Columns["A6"], false);
        }

        public class tbl_coordsRow : DataRow
        {
            internal tbl_coordsRow(DataRowBuilder builder) : base(builder) { }
        }

        public class tbl_SwitchesRow : DataRow
        {
            internal tbl_SwitchesRow(DataRowBuilder builder) : base(builder) { }
        }
    }
}
