namespace SYBELIA {
    using System.ComponentModel;
    using System.Data;

    /// <summary>
    /// The names frm_SetupHelp lists (layers or fields), one per row of tbl_Help. Written by hand
    /// with only what the form uses.
    /// </summary>
    [DesignerCategory("code")]
    public class DataSetSetupHelp : DataSet {
        private DataTable tabletbl_Help;

        public DataSetSetupHelp() {
            DataSetName = "DataSetSetupHelp";
            tabletbl_Help = base.Tables.Add("tbl_Help");
            tabletbl_Help.Columns.Add("Name", typeof(string));
        }

        public DataTable tbl_Help {
            get { return tabletbl_Help; }
        }
    }
}
