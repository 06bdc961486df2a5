namespace SYBELIA {
    using System.ComponentModel;
    using System.Data;

    /// <summary>
    /// Working tables of the SLD export (Frm_CreateSLD): DT_PreSLD holds one row per active
    /// consumer, DT_InactiveSLD the consumers left out, DT_Unique each section once, and DT_SLD the
    /// rows written to the .sld file, one per section and load group. ExportSLD writes the DT_SLD
    /// columns in the order they are added here. Written by hand with only what the form uses.
    /// </summary>
    [DesignerCategory("code")]
    public class DataSetCreateSLDMain : DataSet {
        private DataTable tableDT_PreSLD;
        private DataTable tableDT_SLD;
        private DataTable tableDT_Unique;
        private DataTable tableDT_InactiveSLD;

        public DataSetCreateSLDMain() {
            DataSetName = "DataSetCreateSLDMain";
            CaseSensitive = true; // sections "s1" and "S1" stay apart, as in the grouping
            tableDT_PreSLD = AddConsumerTable("DT_PreSLD");
            tableDT_SLD = base.Tables.Add("DT_SLD");
            tableDT_SLD.Columns.Add("Section", typeof(string));
            tableDT_SLD.Columns.Add("LdGrpNum", typeof(int));
            foreach (string quantity in new string[] { "kWh", "kW", "kVA", "Con", "kVAR", "hP" }) {
                foreach (string phase in new string[] { "A_", "B_", "C_" }) {
                    tableDT_SLD.Columns.Add(phase + quantity, typeof(float));
                }
            }
            tableDT_SLD.Columns.Add("MeterNum", typeof(string));
            tableDT_SLD.Columns.Add("ConActive", typeof(int));
            tableDT_Unique = base.Tables.Add("DT_Unique");
            tableDT_Unique.PrimaryKey = new DataColumn[] { tableDT_Unique.Columns.Add("Section", typeof(string)) };
            tableDT_InactiveSLD = AddConsumerTable("DT_InactiveSLD");
        }

        private DataTable AddConsumerTable(string name) {
            DataTable table = base.Tables.Add(name);
            table.Columns.Add("Section", typeof(string));
            table.Columns.Add("GroupNum", typeof(int));
            table.Columns.Add("Phase", typeof(int));
            foreach (string quantity in new string[] { "kWh", "kW", "kVA", "ConCount", "kVAR", "hP" }) {
                table.Columns.Add(quantity, typeof(double));
            }
            table.Columns.Add("MeterNum", typeof(string));
            table.Columns.Add("ConActive", typeof(int));
            return table;
        }

        public DataTable DT_PreSLD {
            get { return tableDT_PreSLD; }
        }

        public DataTable DT_SLD {
            get { return tableDT_SLD; }
        }

        public DataTable DT_Unique {
            get { return tableDT_Unique; }
        }

        public DataTable DT_InactiveSLD {
            get { return tableDT_InactiveSLD; }
        }
    }
}
