namespace SYBELIA {
    using System;
    using System.ComponentModel;
    using System.Data;

    /// <summary>
    /// Working lists of Frm_CreateSLD: the feature layer names of the map (Tbl_LayerNames) and the
    /// field names of the chosen layer (Tbl_FieldNames, the list behind the eleven field combos).
    /// Written by hand with only what the form uses.
    /// </summary>
    [DesignerCategory("code")]
    public class DataSetCreateSLDTemp : DataSet {
        private Tbl_LayerNamesDataTable tableTbl_LayerNames;
        private DataTable tableTbl_FieldNames;

        public DataSetCreateSLDTemp() {
            DataSetName = "DataSetCreateSLDTemp";
            tableTbl_LayerNames = new Tbl_LayerNamesDataTable();
            base.Tables.Add(tableTbl_LayerNames);
            tableTbl_FieldNames = new DataTable("Tbl_FieldNames");
            tableTbl_FieldNames.Columns.Add("FieldNames", typeof(string));
            base.Tables.Add(tableTbl_FieldNames);
        }

        public Tbl_LayerNamesDataTable Tbl_LayerNames {
            get { return tableTbl_LayerNames; }
        }

        public DataTable Tbl_FieldNames {
            get { return tableTbl_FieldNames; }
        }

        public class Tbl_LayerNamesDataTable : TypedTableBase<Tbl_LayerNamesRow> {
            public Tbl_LayerNamesDataTable() {
                TableName = "Tbl_LayerNames";
                Columns.Add("LayerNames", typeof(string));
            }

            protected override DataTable CreateInstance() {
                return new Tbl_LayerNamesDataTable();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new Tbl_LayerNamesRow(builder);
            }

            protected override Type GetRowType() {
                return typeof(Tbl_LayerNamesRow);
            }
        }

        public class Tbl_LayerNamesRow : DataRow {
            internal Tbl_LayerNamesRow(DataRowBuilder rb) : base(rb) {
            }
        }
    }
}
