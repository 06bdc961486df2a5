namespace SYBELIA {
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.IO;
    using System.Runtime.Serialization;
    using System.Xml;
    using System.Xml.Schema;
    using System.Xml.Serialization;

    [Serializable]
    [XmlRoot("DataSetCreateSLD")]
    [DesignerCategory("code")]
    [ToolboxItem(true)]
    [System.ComponentModel.Design.HelpKeyword("vs.data.DataSet")]
    [XmlSchemaProvider("GetTypedDataSetSchema")]
    public class DataSetCreateSLD : DataSet {
        private Tbl_MapFieldsSetupDataTable tableTbl_MapFieldsSetup;
        private Tbl_SetupFileDataTable tableTbl_SetupFile;
        private Tbl_LoadGroupsSetupDataTable tableTbl_LoadGroupsSetup;
        private SchemaSerializationMode _schemaSerializationMode = SchemaSerializationMode.IncludeSchema;

        public DataSetCreateSLD() {
            BeginInit();
            InitClass();
            CollectionChangeEventHandler schemaChangedHandler = new CollectionChangeEventHandler(SchemaChanged);
            base.Tables.CollectionChanged += schemaChangedHandler;
            base.Relations.CollectionChanged += schemaChangedHandler;
            EndInit();
        }

        protected DataSetCreateSLD(SerializationInfo info, StreamingContext context) : base(info, context, false) {
            if (IsBinarySerialized(info, context)) {
                InitVars(false);
                CollectionChangeEventHandler handler = new CollectionChangeEventHandler(SchemaChanged);
                Tables.CollectionChanged += handler;
                Relations.CollectionChanged += handler;
                return;
            }
            string schemaText = (string)info.GetValue("XmlSchema", typeof(string));
            if (DetermineSchemaSerializationMode(info, context) == SchemaSerializationMode.IncludeSchema) {
                DataSet ds = new DataSet();
                ds.ReadXmlSchema(CreateSchemaReader(schemaText));
                if (ds.Tables["Tbl_MapFieldsSetup"] != null) {
                    base.Tables.Add(new Tbl_MapFieldsSetupDataTable(ds.Tables["Tbl_MapFieldsSetup"]));
                }
                if (ds.Tables["Tbl_SetupFile"] != null) {
                    base.Tables.Add(new Tbl_SetupFileDataTable(ds.Tables["Tbl_SetupFile"]));
                }
                if (ds.Tables["Tbl_LoadGroupsSetup"] != null) {
                    base.Tables.Add(new Tbl_LoadGroupsSetupDataTable(ds.Tables["Tbl_LoadGroupsSetup"]));
                }
                DataSetName = ds.DataSetName;
                Prefix = ds.Prefix;
                Namespace = ds.Namespace;
                Locale = ds.Locale;
                CaseSensitive = ds.CaseSensitive;
                EnforceConstraints = ds.EnforceConstraints;
                Merge(ds, false, MissingSchemaAction.Add);
                InitVars();
            } else {
                ReadXmlSchema(CreateSchemaReader(schemaText));
            }
            GetSerializationData(info, context);
            CollectionChangeEventHandler schemaChangedHandler = new CollectionChangeEventHandler(SchemaChanged);
            base.Tables.CollectionChanged += schemaChangedHandler;
            Relations.CollectionChanged += schemaChangedHandler;
        }

        private static XmlReader CreateSchemaReader(string schemaText) {
            XmlTextReader reader = new XmlTextReader(new StringReader(schemaText));
            reader.XmlResolver = null;
            return reader;
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Tbl_MapFieldsSetupDataTable Tbl_MapFieldsSetup {
            get { return tableTbl_MapFieldsSetup; }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Tbl_SetupFileDataTable Tbl_SetupFile {
            get { return tableTbl_SetupFile; }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public Tbl_LoadGroupsSetupDataTable Tbl_LoadGroupsSetup {
            get { return tableTbl_LoadGroupsSetup; }
        }

        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override SchemaSerializationMode SchemaSerializationMode {
            get { return _schemaSerializationMode; }
            set { _schemaSerializationMode = value; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new DataTableCollection Tables {
            get { return base.Tables; }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new DataRelationCollection Relations {
            get { return base.Relations; }
        }

        protected override void InitializeDerivedDataSet() {
            BeginInit();
            InitClass();
            EndInit();
        }

        public override DataSet Clone() {
            DataSetCreateSLD cln = (DataSetCreateSLD)base.Clone();
            cln.InitVars();
            cln.SchemaSerializationMode = SchemaSerializationMode;
            return cln;
        }

        protected override bool ShouldSerializeTables() {
            return false;
        }

        protected override bool ShouldSerializeRelations() {
            return false;
        }

        protected override void ReadXmlSerializable(XmlReader reader) {
            if (DetermineSchemaSerializationMode(reader) == SchemaSerializationMode.IncludeSchema) {
                Reset();
                DataSet ds = new DataSet();
                ds.ReadXml(reader);
                if (ds.Tables["Tbl_MapFieldsSetup"] != null) {
                    base.Tables.Add(new Tbl_MapFieldsSetupDataTable(ds.Tables["Tbl_MapFieldsSetup"]));
                }
                if (ds.Tables["Tbl_SetupFile"] != null) {
                    base.Tables.Add(new Tbl_SetupFileDataTable(ds.Tables["Tbl_SetupFile"]));
                }
                if (ds.Tables["Tbl_LoadGroupsSetup"] != null) {
                    base.Tables.Add(new Tbl_LoadGroupsSetupDataTable(ds.Tables["Tbl_LoadGroupsSetup"]));
                }
                DataSetName = ds.DataSetName;
                Prefix = ds.Prefix;
                Namespace = ds.Namespace;
                Locale = ds.Locale;
                CaseSensitive = ds.CaseSensitive;
                EnforceConstraints = ds.EnforceConstraints;
                Merge(ds, false, MissingSchemaAction.Add);
                InitVars();
            } else {
                ReadXml(reader);
                InitVars();
            }
        }

        protected override XmlSchema GetSchemaSerializable() {
            MemoryStream stream = new MemoryStream();
            WriteXmlSchema(new XmlTextWriter(stream, null));
            stream.Position = 0L;
            return XmlSchema.Read(new XmlTextReader(stream), null);
        }

        internal void InitVars() {
            InitVars(true);
        }

        internal void InitVars(bool initTable) {
            tableTbl_MapFieldsSetup = (Tbl_MapFieldsSetupDataTable)base.Tables["Tbl_MapFieldsSetup"];
            if (initTable && tableTbl_MapFieldsSetup != null) {
                tableTbl_MapFieldsSetup.InitVars();
            }
            tableTbl_SetupFile = (Tbl_SetupFileDataTable)base.Tables["Tbl_SetupFile"];
            if (initTable && tableTbl_SetupFile != null) {
                tableTbl_SetupFile.InitVars();
            }
            tableTbl_LoadGroupsSetup = (Tbl_LoadGroupsSetupDataTable)base.Tables["Tbl_LoadGroupsSetup"];
            if (initTable && tableTbl_LoadGroupsSetup != null) {
                tableTbl_LoadGroupsSetup.InitVars();
            }
        }

        private void InitClass() {
            DataSetName = "DataSetCreateSLD";
            Prefix = "";
            Namespace = "http://tempuri.org/DataSetCreateSLD.xsd";
            EnforceConstraints = true;
            SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            tableTbl_MapFieldsSetup = new Tbl_MapFieldsSetupDataTable();
            base.Tables.Add(tableTbl_MapFieldsSetup);
            tableTbl_SetupFile = new Tbl_SetupFileDataTable();
            base.Tables.Add(tableTbl_SetupFile);
            tableTbl_LoadGroupsSetup = new Tbl_LoadGroupsSetupDataTable();
            base.Tables.Add(tableTbl_LoadGroupsSetup);
        }

        private bool ShouldSerializeTbl_MapFieldsSetup() {
            return false;
        }

        private bool ShouldSerializeTbl_SetupFile() {
            return false;
        }

        private bool ShouldSerializeTbl_LoadGroupsSetup() {
            return false;
        }

        private void SchemaChanged(object sender, CollectionChangeEventArgs e) {
            if (e.Action == CollectionChangeAction.Remove) {
                InitVars();
            }
        }

        public static XmlSchemaComplexType GetTypedDataSetSchema(XmlSchemaSet xs) {
            DataSetCreateSLD ds = new DataSetCreateSLD();
            XmlSchemaComplexType type = new XmlSchemaComplexType();
            XmlSchemaSequence sequence = new XmlSchemaSequence();
            XmlSchemaAny any = new XmlSchemaAny();
            any.Namespace = ds.Namespace;
            sequence.Items.Add(any);
            type.Particle = sequence;
            XmlSchema dsSchema = ds.GetSchemaSerializable();
            if (!ContainsSchema(xs, dsSchema)) {
                xs.Add(dsSchema);
            }
            return type;
        }

        /// <summary>
        /// Tells whether the set already holds a schema that is byte for byte the same as the given one.
        /// </summary>
        internal static bool ContainsSchema(XmlSchemaSet xs, XmlSchema schema) {
            if (!xs.Contains(schema.TargetNamespace)) {
                return false;
            }
            using (MemoryStream s1 = new MemoryStream())
            using (MemoryStream s2 = new MemoryStream()) {
                schema.Write(s1);
                foreach (XmlSchema existing in xs.Schemas(schema.TargetNamespace)) {
                    s2.SetLength(0L);
                    existing.Write(s2);
                    if (s1.Length == s2.Length) {
                        s1.Position = 0L;
                        s2.Position = 0L;
                        while (s1.Position != s1.Length && s1.ReadByte() == s2.ReadByte()) {
                        }
                        if (s1.Position == s1.Length) {
                            return true;
                        }
                    }
                }
            }
            return false;
        }

        internal static XmlSchemaComplexType CreateTypedTableSchema(XmlSchemaSet xs, string tableTypeName) {
            XmlSchemaComplexType type = new XmlSchemaComplexType();
            XmlSchemaSequence sequence = new XmlSchemaSequence();
            DataSetCreateSLD ds = new DataSetCreateSLD();
            XmlSchemaAny any1 = new XmlSchemaAny();
            any1.Namespace = "http://www.w3.org/2001/XMLSchema";
            any1.MinOccurs = new decimal(0);
            any1.MaxOccurs = decimal.MaxValue;
            any1.ProcessContents = XmlSchemaContentProcessing.Lax;
            sequence.Items.Add(any1);
            XmlSchemaAny any2 = new XmlSchemaAny();
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
            any2.MinOccurs = new decimal(1);
            any2.ProcessContents = XmlSchemaContentProcessing.Lax;
            sequence.Items.Add(any2);
            XmlSchemaAttribute attribute1 = new XmlSchemaAttribute();
            attribute1.Name = "namespace";
            attribute1.FixedValue = ds.Namespace;
            type.Attributes.Add(attribute1);
            XmlSchemaAttribute attribute2 = new XmlSchemaAttribute();
            attribute2.Name = "tableTypeName";
            attribute2.FixedValue = tableTypeName;
            type.Attributes.Add(attribute2);
            type.Particle = sequence;
            XmlSchema dsSchema = ds.GetSchemaSerializable();
            if (!ContainsSchema(xs, dsSchema)) {
                xs.Add(dsSchema);
            }
            return type;
        }

        [Serializable]
        [XmlSchemaProvider("GetTypedTableSchema")]
        public class Tbl_MapFieldsSetupDataTable : TypedTableBase<Tbl_MapFieldsSetupRow> {
            private DataColumn columnMapLayer;
            private DataColumn columnSectionNameFld;
            private DataColumn columnSectionNamePrefixChk;
            private DataColumn columnSectionNamePrefix;
            private DataColumn columnGroupCodeFld;
            private DataColumn columnPhaseFld;
            private DataColumn columnkWhFld;
            private DataColumn columnkWFld;
            private DataColumn columnkVAFld;
            private DataColumn columnConCountFld;
            private DataColumn columnkVARFld;
            private DataColumn columnhPFld;
            private DataColumn columnMeterNumFld;
            private DataColumn columnConActiveFld;
            private DataColumn columnConActiveCustomChk;
            private DataColumn columnConActiveCustomYes;
            private DataColumn columnConActiveCustomNo;

            public Tbl_MapFieldsSetupDataTable() {
                TableName = "Tbl_MapFieldsSetup";
                BeginInit();
                InitClass();
                EndInit();
            }

            internal Tbl_MapFieldsSetupDataTable(DataTable table) {
                TableName = table.TableName;
                if (table.CaseSensitive != table.DataSet.CaseSensitive) {
                    CaseSensitive = table.CaseSensitive;
                }
                if (table.Locale.ToString() != table.DataSet.Locale.ToString()) {
                    Locale = table.Locale;
                }
                if (table.Namespace != table.DataSet.Namespace) {
                    Namespace = table.Namespace;
                }
                Prefix = table.Prefix;
                MinimumCapacity = table.MinimumCapacity;
            }

            protected Tbl_MapFieldsSetupDataTable(SerializationInfo info, StreamingContext context) : base(info, context) {
                InitVars();
            }

            public DataColumn MapLayerColumn { get { return columnMapLayer; } }
            public DataColumn SectionNameFldColumn { get { return columnSectionNameFld; } }
            public DataColumn SectionNamePrefixChkColumn { get { return columnSectionNamePrefixChk; } }
            public DataColumn SectionNamePrefixColumn { get { return columnSectionNamePrefix; } }
            public DataColumn GroupCodeFldColumn { get { return columnGroupCodeFld; } }
            public DataColumn PhaseFldColumn { get { return columnPhaseFld; } }
            public DataColumn kWhFldColumn { get { return columnkWhFld; } }
            public DataColumn kWFldColumn { get { return columnkWFld; } }
            public DataColumn kVAFldColumn { get { return columnkVAFld; } }
            public DataColumn ConCountFldColumn { get { return columnConCountFld; } }
            public DataColumn kVARFldColumn { get { return columnkVARFld; } }
            public DataColumn hPFldColumn { get { return columnhPFld; } }
            public DataColumn MeterNumFldColumn { get { return columnMeterNumFld; } }
            public DataColumn ConActiveFldColumn { get { return columnConActiveFld; } }
            public DataColumn ConActiveCustomChkColumn { get { return columnConActiveCustomChk; } }
            public DataColumn ConActiveCustomYesColumn { get { return columnConActiveCustomYes; } }
            public DataColumn ConActiveCustomNoColumn { get { return columnConActiveCustomNo; } }

            [Browsable(false)]
            public int Count {
                get { return Rows.Count; }
            }

            public Tbl_MapFieldsSetupRow this[int index] {
                get { return (Tbl_MapFieldsSetupRow)Rows[index]; }
            }

            public event Tbl_MapFieldsSetupRowChangeEventHandler Tbl_MapFieldsSetupRowChanging;
            public event Tbl_MapFieldsSetupRowChangeEventHandler Tbl_MapFieldsSetupRowChanged;
            public event Tbl_MapFieldsSetupRowChangeEventHandler Tbl_MapFieldsSetupRowDeleting;
            public event Tbl_MapFieldsSetupRowChangeEventHandler Tbl_MapFieldsSetupRowDeleted;

            public void AddTbl_MapFieldsSetupRow(Tbl_MapFieldsSetupRow row) {
                Rows.Add(row);
            }

            public Tbl_MapFieldsSetupRow AddTbl_MapFieldsSetupRow(string MapLayer, string SectionNameFld, bool SectionNamePrefixChk, string SectionNamePrefix, string GroupCodeFld, string PhaseFld, string kWhFld, string kWFld, string kVAFld, string ConCountFld, string kVARFld, string hPFld, string MeterNumFld, string ConActiveFld, bool ConActiveCustomChk, string ConActiveCustomYes, string ConActiveCustomNo) {
                Tbl_MapFieldsSetupRow row = (Tbl_MapFieldsSetupRow)NewRow();
                row.ItemArray = new object[] {
                    MapLayer, SectionNameFld, SectionNamePrefixChk, SectionNamePrefix, GroupCodeFld, PhaseFld,
                    kWhFld, kWFld, kVAFld, ConCountFld, kVARFld, hPFld, MeterNumFld, ConActiveFld,
                    ConActiveCustomChk, ConActiveCustomYes, ConActiveCustomNo };
                Rows.Add(row);
                return row;
            }

            public override DataTable Clone() {
                Tbl_MapFieldsSetupDataTable cln = (Tbl_MapFieldsSetupDataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            protected override DataTable CreateInstance() {
                return new Tbl_MapFieldsSetupDataTable();
            }

            internal void InitVars() {
                columnMapLayer = Columns["MapLayer"];
                columnSectionNameFld = Columns["SectionNameFld"];
                columnSectionNamePrefixChk = Columns["SectionNamePrefixChk"];
                columnSectionNamePrefix = Columns["SectionNamePrefix"];
                columnGroupCodeFld = Columns["GroupCodeFld"];
                columnPhaseFld = Columns["PhaseFld"];
                columnkWhFld = Columns["kWhFld"];
                columnkWFld = Columns["kWFld"];
                columnkVAFld = Columns["kVAFld"];
                columnConCountFld = Columns["ConCountFld"];
                columnkVARFld = Columns["kVARFld"];
                columnhPFld = Columns["hPFld"];
                columnMeterNumFld = Columns["MeterNumFld"];
                columnConActiveFld = Columns["ConActiveFld"];
                columnConActiveCustomChk = Columns["ConActiveCustomChk"];
                columnConActiveCustomYes = Columns["ConActiveCustomYes"];
                columnConActiveCustomNo = Columns["ConActiveCustomNo"];
            }

            private void InitClass() {
                columnMapLayer = new DataColumn("MapLayer", typeof(string), null, MappingType.Element);
                Columns.Add(columnMapLayer);
                columnSectionNameFld = new DataColumn("SectionNameFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnSectionNameFld);
                columnSectionNamePrefixChk = new DataColumn("SectionNamePrefixChk", typeof(bool), null, MappingType.Element);
                Columns.Add(columnSectionNamePrefixChk);
                columnSectionNamePrefix = new DataColumn("SectionNamePrefix", typeof(string), null, MappingType.Element);
                Columns.Add(columnSectionNamePrefix);
                columnGroupCodeFld = new DataColumn("GroupCodeFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnGroupCodeFld);
                columnPhaseFld = new DataColumn("PhaseFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnPhaseFld);
                columnkWhFld = new DataColumn("kWhFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnkWhFld);
                columnkWFld = new DataColumn("kWFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnkWFld);
                columnkVAFld = new DataColumn("kVAFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnkVAFld);
                columnConCountFld = new DataColumn("ConCountFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnConCountFld);
                columnkVARFld = new DataColumn("kVARFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnkVARFld);
                columnhPFld = new DataColumn("hPFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnhPFld);
                columnMeterNumFld = new DataColumn("MeterNumFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnMeterNumFld);
                columnConActiveFld = new DataColumn("ConActiveFld", typeof(string), null, MappingType.Element);
                Columns.Add(columnConActiveFld);
                columnConActiveCustomChk = new DataColumn("ConActiveCustomChk", typeof(bool), null, MappingType.Element);
                Columns.Add(columnConActiveCustomChk);
                columnConActiveCustomYes = new DataColumn("ConActiveCustomYes", typeof(string), null, MappingType.Element);
                Columns.Add(columnConActiveCustomYes);
                columnConActiveCustomNo = new DataColumn("ConActiveCustomNo", typeof(string), null, MappingType.Element);
                Columns.Add(columnConActiveCustomNo);
            }

            public Tbl_MapFieldsSetupRow NewTbl_MapFieldsSetupRow() {
                return (Tbl_MapFieldsSetupRow)NewRow();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new Tbl_MapFieldsSetupRow(builder);
            }

            protected override Type GetRowType() {
                return typeof(Tbl_MapFieldsSetupRow);
            }

            protected override void OnRowChanged(DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if (Tbl_MapFieldsSetupRowChanged != null) {
                    Tbl_MapFieldsSetupRowChanged(this, new Tbl_MapFieldsSetupRowChangeEvent((Tbl_MapFieldsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowChanging(DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if (Tbl_MapFieldsSetupRowChanging != null) {
                    Tbl_MapFieldsSetupRowChanging(this, new Tbl_MapFieldsSetupRowChangeEvent((Tbl_MapFieldsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleted(DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if (Tbl_MapFieldsSetupRowDeleted != null) {
                    Tbl_MapFieldsSetupRowDeleted(this, new Tbl_MapFieldsSetupRowChangeEvent((Tbl_MapFieldsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleting(DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if (Tbl_MapFieldsSetupRowDeleting != null) {
                    Tbl_MapFieldsSetupRowDeleting(this, new Tbl_MapFieldsSetupRowChangeEvent((Tbl_MapFieldsSetupRow)e.Row, e.Action));
                }
            }

            public void RemoveTbl_MapFieldsSetupRow(Tbl_MapFieldsSetupRow row) {
                Rows.Remove(row);
            }

            public static XmlSchemaComplexType GetTypedTableSchema(XmlSchemaSet xs) {
                return CreateTypedTableSchema(xs, "Tbl_MapFieldsSetupDataTable");
            }
        }

        [Serializable]
        [XmlSchemaProvider("GetTypedTableSchema")]
        public class Tbl_SetupFileDataTable : TypedTableBase<Tbl_SetupFileRow> {
            private DataColumn columnPath;

            public Tbl_SetupFileDataTable() {
                TableName = "Tbl_SetupFile";
                BeginInit();
                InitClass();
                EndInit();
            }

            internal Tbl_SetupFileDataTable(DataTable table) {
                TableName = table.TableName;
                if (table.CaseSensitive != table.DataSet.CaseSensitive) {
                    CaseSensitive = table.CaseSensitive;
                }
                if (table.Locale.ToString() != table.DataSet.Locale.ToString()) {
                    Locale = table.Locale;
                }
                if (table.Namespace != table.DataSet.Namespace) {
                    Namespace = table.Namespace;
                }
                Prefix = table.Prefix;
                MinimumCapacity = table.MinimumCapacity;
            }

            protected Tbl_SetupFileDataTable(SerializationInfo info, StreamingContext context) : base(info, context) {
                InitVars();
            }

            public DataColumn PathColumn { get { return columnPath; } }

            [Browsable(false)]
            public int Count {
                get { return Rows.Count; }
            }

            public Tbl_SetupFileRow this[int index] {
                get { return (Tbl_SetupFileRow)Rows[index]; }
            }

            public event Tbl_SetupFileRowChangeEventHandler Tbl_SetupFileRowChanging;
            public event Tbl_SetupFileRowChangeEventHandler Tbl_SetupFileRowChanged;
            public event Tbl_SetupFileRowChangeEventHandler Tbl_SetupFileRowDeleting;
            public event Tbl_SetupFileRowChangeEventHandler Tbl_SetupFileRowDeleted;

            public void AddTbl_SetupFileRow(Tbl_SetupFileRow row) {
                Rows.Add(row);
            }

            public Tbl_SetupFileRow AddTbl_SetupFileRow(string Path) {
                Tbl_SetupFileRow row = (Tbl_SetupFileRow)NewRow();
                row.ItemArray = new object[] { Path };
                Rows.Add(row);
                return row;
            }

            public override DataTable Clone() {
                Tbl_SetupFileDataTable cln = (Tbl_SetupFileDataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            protected override DataTable CreateInstance() {
                return new Tbl_SetupFileDataTable();
            }

            internal void InitVars() {
                columnPath = Columns["Path"];
            }

            private void InitClass() {
                columnPath = new DataColumn("Path", typeof(string), null, MappingType.Element);
                Columns.Add(columnPath);
            }

            public Tbl_SetupFileRow NewTbl_SetupFileRow() {
                return (Tbl_SetupFileRow)NewRow();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new Tbl_SetupFileRow(builder);
            }

            protected override Type GetRowType() {
                return typeof(Tbl_SetupFileRow);
            }

            protected override void OnRowChanged(DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if (Tbl_SetupFileRowChanged != null) {
                    Tbl_SetupFileRowChanged(this, new Tbl_SetupFileRowChangeEvent((Tbl_SetupFileRow)e.Row, e.Action));
                }
            }

            protected override void OnRowChanging(DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if (Tbl_SetupFileRowChanging != null) {
                    Tbl_SetupFileRowChanging(this, new Tbl_SetupFileRowChangeEvent((Tbl_SetupFileRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleted(DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if (Tbl_SetupFileRowDeleted != null) {
                    Tbl_SetupFileRowDeleted(this, new Tbl_SetupFileRowChangeEvent((Tbl_SetupFileRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleting(DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if (Tbl_SetupFileRowDeleting != null) {
                    Tbl_SetupFileRowDeleting(this, new Tbl_SetupFileRowChangeEvent((Tbl_SetupFileRow)e.Row, e.Action));
                }
            }

            public void RemoveTbl_SetupFileRow(Tbl_SetupFileRow row) {
                Rows.Remove(row);
            }

            public static XmlSchemaComplexType GetTypedTableSchema(XmlSchemaSet xs) {
                return CreateTypedTableSchema(xs, "Tbl_SetupFileDataTable");
            }
        }

        [Serializable]
        [XmlSchemaProvider("GetTypedTableSchema")]
        public class Tbl_LoadGroupsSetupDataTable : TypedTableBase<Tbl_LoadGroupsSetupRow> {
            private DataColumn columnCount;
            private DataColumn columnGroup1;
            private DataColumn columnGroup2;
            private DataColumn columnGroup3;
            private DataColumn columnGroup4;
            private DataColumn columnRule1;
            private DataColumn columnRule2;
            private DataColumn columnRule3;
            private DataColumn columnRule4;
            private DataColumn columnRuleDefault;

            public Tbl_LoadGroupsSetupDataTable() {
                TableName = "Tbl_LoadGroupsSetup";
                BeginInit();
                InitClass();
                EndInit();
            }

            internal Tbl_LoadGroupsSetupDataTable(DataTable table) {
                TableName = table.TableName;
                if (table.CaseSensitive != table.DataSet.CaseSensitive) {
                    CaseSensitive = table.CaseSensitive;
                }
                if (table.Locale.ToString() != table.DataSet.Locale.ToString()) {
                    Locale = table.Locale;
                }
                if (table.Namespace != table.DataSet.Namespace) {
                    Namespace = table.Namespace;
                }
                Prefix = table.Prefix;
                MinimumCapacity = table.MinimumCapacity;
            }

            protected Tbl_LoadGroupsSetupDataTable(SerializationInfo info, StreamingContext context) : base(info, context) {
                InitVars();
            }

            public DataColumn CountColumn { get { return columnCount; } }
            public DataColumn Group1Column { get { return columnGroup1; } }
            public DataColumn Group2Column { get { return columnGroup2; } }
            public DataColumn Group3Column { get { return columnGroup3; } }
            public DataColumn Group4Column { get { return columnGroup4; } }
            public DataColumn Rule1Column { get { return columnRule1; } }
            public DataColumn Rule2Column { get { return columnRule2; } }
            public DataColumn Rule3Column { get { return columnRule3; } }
            public DataColumn Rule4Column { get { return columnRule4; } }
            public DataColumn RuleDefaultColumn { get { return columnRuleDefault; } }

            [Browsable(false)]
            public int Count {
                get { return Rows.Count; }
            }

            public Tbl_LoadGroupsSetupRow this[int index] {
                get { return (Tbl_LoadGroupsSetupRow)Rows[index]; }
            }

            public event Tbl_LoadGroupsSetupRowChangeEventHandler Tbl_LoadGroupsSetupRowChanging;
            public event Tbl_LoadGroupsSetupRowChangeEventHandler Tbl_LoadGroupsSetupRowChanged;
            public event Tbl_LoadGroupsSetupRowChangeEventHandler Tbl_LoadGroupsSetupRowDeleting;
            public event Tbl_LoadGroupsSetupRowChangeEventHandler Tbl_LoadGroupsSetupRowDeleted;

            public void AddTbl_LoadGroupsSetupRow(Tbl_LoadGroupsSetupRow row) {
                Rows.Add(row);
            }

            public Tbl_LoadGroupsSetupRow AddTbl_LoadGroupsSetupRow(int Count, string Group1, string Group2, string Group3, string Group4, string Rule1, string Rule2, string Rule3, string Rule4, string RuleDefault) {
                Tbl_LoadGroupsSetupRow row = (Tbl_LoadGroupsSetupRow)NewRow();
                row.ItemArray = new object[] { Count, Group1, Group2, Group3, Group4, Rule1, Rule2, Rule3, Rule4, RuleDefault };
                Rows.Add(row);
                return row;
            }

            public override DataTable Clone() {
                Tbl_LoadGroupsSetupDataTable cln = (Tbl_LoadGroupsSetupDataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            protected override DataTable CreateInstance() {
                return new Tbl_LoadGroupsSetupDataTable();
            }

            internal void InitVars() {
                columnCount = Columns["Count"];
                columnGroup1 = Columns["Group1"];
                columnGroup2 = Columns["Group2"];
                columnGroup3 = Columns["Group3"];
                columnGroup4 = Columns["Group4"];
                columnRule1 = Columns["Rule1"];
                columnRule2 = Columns["Rule2"];
                columnRule3 = Columns["Rule3"];
                columnRule4 = Columns["Rule4"];
                columnRuleDefault = Columns["RuleDefault"];
            }

            private void InitClass() {
                columnCount = new DataColumn("Count", typeof(int), null, MappingType.Element);
                Columns.Add(columnCount);
                columnGroup1 = new DataColumn("Group1", typeof(string), null, MappingType.Element);
                Columns.Add(columnGroup1);
                columnGroup2 = new DataColumn("Group2", typeof(string), null, MappingType.Element);
                Columns.Add(columnGroup2);
                columnGroup3 = new DataColumn("Group3", typeof(string), null, MappingType.Element);
                Columns.Add(columnGroup3);
                columnGroup4 = new DataColumn("Group4", typeof(string), null, MappingType.Element);
                Columns.Add(columnGroup4);
                columnRule1 = new DataColumn("Rule1", typeof(string), null, MappingType.Element);
                Columns.Add(columnRule1);
                columnRule2 = new DataColumn("Rule2", typeof(string), null, MappingType.Element);
                Columns.Add(columnRule2);
                columnRule3 = new DataColumn("Rule3", typeof(string), null, MappingType.Element);
                Columns.Add(columnRule3);
                columnRule4 = new DataColumn("Rule4", typeof(string), null, MappingType.Element);
                Columns.Add(columnRule4);
                columnRuleDefault = new DataColumn("RuleDefault", typeof(string), null, MappingType.Element);
                Columns.Add(columnRuleDefault);
                columnGroup1.MaxLength = 19;
                columnGroup2.MaxLength = 19;
                columnGroup3.MaxLength = 19;
                columnGroup4.MaxLength = 19;
            }

            public Tbl_LoadGroupsSetupRow NewTbl_LoadGroupsSetupRow() {
                return (Tbl_LoadGroupsSetupRow)NewRow();
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) {
                return new Tbl_LoadGroupsSetupRow(builder);
            }

            protected override Type GetRowType() {
                return typeof(Tbl_LoadGroupsSetupRow);
            }

            protected override void OnRowChanged(DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if (Tbl_LoadGroupsSetupRowChanged != null) {
                    Tbl_LoadGroupsSetupRowChanged(this, new Tbl_LoadGroupsSetupRowChangeEvent((Tbl_LoadGroupsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowChanging(DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if (Tbl_LoadGroupsSetupRowChanging != null) {
                    Tbl_LoadGroupsSetupRowChanging(this, new Tbl_LoadGroupsSetupRowChangeEvent((Tbl_LoadGroupsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleted(DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if (Tbl_LoadGroupsSetupRowDeleted != null) {
                    Tbl_LoadGroupsSetupRowDeleted(this, new Tbl_LoadGroupsSetupRowChangeEvent((Tbl_LoadGroupsSetupRow)e.Row, e.Action));
                }
            }

            protected override void OnRowDeleting(DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if (Tbl_LoadGroupsSetupRowDeleting != null) {
                    Tbl_LoadGroupsSetupRowDeleting(this, new Tbl_LoadGroupsSetupRowChangeEvent((Tbl_LoadGroupsSetupRow)e.Row, e.Action));
                }
            }

            public void RemoveTbl_LoadGroupsSetupRow(Tbl_LoadGroupsSetupRow row) {
                Rows.Remove(row);
            }

            public static XmlSchemaComplexType GetTypedTableSchema(XmlSchemaSet xs) {
                return CreateTypedTableSchema(xs, "Tbl_LoadGroupsSetupDataTable");
            }
        }

        public class Tbl_MapFieldsSetupRow : DataRow {
            private Tbl_MapFieldsSetupDataTable tableTbl_MapFieldsSetup;

            internal Tbl_MapFieldsSetupRow(DataRowBuilder rb) : base(rb) {
                tableTbl_MapFieldsSetup = (Tbl_MapFieldsSetupDataTable)Table;
            }

            private T GetValue<T>(DataColumn column, string columnName) {
                try {
                    return (T)this[column];
                } catch (InvalidCastException e) {
                    throw new StrongTypingException("The value for column '" + columnName + "' in table 'Tbl_MapFieldsSetup' is DBNull.", e);
                }
            }

            public string MapLayer {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.MapLayerColumn, "MapLayer"); }
                set { this[tableTbl_MapFieldsSetup.MapLayerColumn] = value; }
            }

            public string SectionNameFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.SectionNameFldColumn, "SectionNameFld"); }
                set { this[tableTbl_MapFieldsSetup.SectionNameFldColumn] = value; }
            }

            public bool SectionNamePrefixChk {
                get { return GetValue<bool>(tableTbl_MapFieldsSetup.SectionNamePrefixChkColumn, "SectionNamePrefixChk"); }
                set { this[tableTbl_MapFieldsSetup.SectionNamePrefixChkColumn] = value; }
            }

            public string SectionNamePrefix {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.SectionNamePrefixColumn, "SectionNamePrefix"); }
                set { this[tableTbl_MapFieldsSetup.SectionNamePrefixColumn] = value; }
            }

            public string GroupCodeFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.GroupCodeFldColumn, "GroupCodeFld"); }
                set { this[tableTbl_MapFieldsSetup.GroupCodeFldColumn] = value; }
            }

            public string PhaseFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.PhaseFldColumn, "PhaseFld"); }
                set { this[tableTbl_MapFieldsSetup.PhaseFldColumn] = value; }
            }

            public string kWhFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.kWhFldColumn, "kWhFld"); }
                set { this[tableTbl_MapFieldsSetup.kWhFldColumn] = value; }
            }

            public string kWFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.kWFldColumn, "kWFld"); }
                set { this[tableTbl_MapFieldsSetup.kWFldColumn] = value; }
            }

            public string kVAFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.kVAFldColumn, "kVAFld"); }
                set { this[tableTbl_MapFieldsSetup.kVAFldColumn] = value; }
            }

            public string ConCountFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.ConCountFldColumn, "ConCountFld"); }
                set { this[tableTbl_MapFieldsSetup.ConCountFldColumn] = value; }
            }

            public string kVARFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.kVARFldColumn, "kVARFld"); }
                set { this[tableTbl_MapFieldsSetup.kVARFldColumn] = value; }
            }

            public string hPFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.hPFldColumn, "hPFld"); }
                set { this[tableTbl_MapFieldsSetup.hPFldColumn] = value; }
            }

            public string MeterNumFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.MeterNumFldColumn, "MeterNumFld"); }
                set { this[tableTbl_MapFieldsSetup.MeterNumFldColumn] = value; }
            }

            public string ConActiveFld {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.ConActiveFldColumn, "ConActiveFld"); }
                set { this[tableTbl_MapFieldsSetup.ConActiveFldColumn] = value; }
            }

            public bool ConActiveCustomChk {
                get { return GetValue<bool>(tableTbl_MapFieldsSetup.ConActiveCustomChkColumn, "ConActiveCustomChk"); }
                set { this[tableTbl_MapFieldsSetup.ConActiveCustomChkColumn] = value; }
            }

            public string ConActiveCustomYes {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.ConActiveCustomYesColumn, "ConActiveCustomYes"); }
                set { this[tableTbl_MapFieldsSetup.ConActiveCustomYesColumn] = value; }
            }

            public string ConActiveCustomNo {
                get { return GetValue<string>(tableTbl_MapFieldsSetup.ConActiveCustomNoColumn, "ConActiveCustomNo"); }
                set { this[tableTbl_MapFieldsSetup.ConActiveCustomNoColumn] = value; }
            }

            public bool IsMapLayerNull() { return IsNull(tableTbl_MapFieldsSetup.MapLayerColumn); }
            public void SetMapLayerNull() { this[tableTbl_MapFieldsSetup.MapLayerColumn] = Convert.DBNull; }
            public bool IsSectionNameFldNull() { return IsNull(tableTbl_MapFieldsSetup.SectionNameFldColumn); }
            public void SetSectionNameFldNull() { this[tableTbl_MapFieldsSetup.SectionNameFldColumn] = Convert.DBNull; }
            public bool IsSectionNamePrefixChkNull() { return IsNull(tableTbl_MapFieldsSetup.SectionNamePrefixChkColumn); }
            public void SetSectionNamePrefixChkNull() { this[tableTbl_MapFieldsSetup.SectionNamePrefixChkColumn] = Convert.DBNull; }
            public bool IsSectionNamePrefixNull() { return IsNull(tableTbl_MapFieldsSetup.SectionNamePrefixColumn); }
            public void SetSectionNamePrefixNull() { this[tableTbl_MapFieldsSetup.SectionNamePrefixColumn] = Convert.DBNull; }
            public bool IsGroupCodeFldNull() { return IsNull(tableTbl_MapFieldsSetup.GroupCodeFldColumn); }
            public void SetGroupCodeFldNull() { this[tableTbl_MapFieldsSetup.GroupCodeFldColumn] = Convert.DBNull; }
            public bool IsPhaseFldNull() { return IsNull(tableTbl_MapFieldsSetup.PhaseFldColumn); }
            public void SetPhaseFldNull() { this[tableTbl_MapFieldsSetup.PhaseFldColumn] = Convert.DBNull; }
            public bool IskWhFldNull() { return IsNull(tableTbl_MapFieldsSetup.kWhFldColumn); }
            public void SetkWhFldNull() { this[tableTbl_MapFieldsSetup.kWhFldColumn] = Convert.DBNull; }
            public bool IskWFldNull() { return IsNull(tableTbl_MapFieldsSetup.kWFldColumn); }
            public void SetkWFldNull() { this[tableTbl_MapFieldsSetup.kWFldColumn] = Convert.DBNull; }
            public bool IskVAFldNull() { return IsNull(tableTbl_MapFieldsSetup.kVAFldColumn); }
            public void SetkVAFldNull() { this[tableTbl_MapFieldsSetup.kVAFldColumn] = Convert.DBNull; }
            public bool IsConCountFldNull() { return IsNull(tableTbl_MapFieldsSetup.ConCountFldColumn); }
            public void SetConCountFldNull() { this[tableTbl_MapFieldsSetup.ConCountFldColumn] = Convert.DBNull; }
            public bool IskVARFldNull() { return IsNull(tableTbl_MapFieldsSetup.kVARFldColumn); }
            public void SetkVARFldNull() { this[tableTbl_MapFieldsSetup.kVARFldColumn] = Convert.DBNull; }
            public bool IshPFldNull() { return IsNull(tableTbl_MapFieldsSetup.hPFldColumn); }
            public void SethPFldNull() { this[tableTbl_MapFieldsSetup.hPFldColumn] = Convert.DBNull; }
            public bool IsMeterNumFldNull() { return IsNull(tableTbl_MapFieldsSetup.MeterNumFldColumn); }
            public void SetMeterNumFldNull() { this[tableTbl_MapFieldsSetup.MeterNumFldColumn] = Convert.DBNull; }
            public bool IsConActiveFldNull() { return IsNull(tableTbl_MapFieldsSetup.ConActiveFldColumn); }
            public void SetConActiveFldNull() { this[tableTbl_MapFieldsSetup.ConActiveFldColumn] = Convert.DBNull; }
            public bool IsConActiveCustomChkNull() { return IsNull(tableTbl_MapFieldsSetup.ConActiveCustomChkColumn); }
            public void SetConActiveCustomChkNull() { this[tableTbl_MapFieldsSetup.ConActiveCustomChkColumn] = Convert.DBNull; }
            public bool IsConActiveCustomYesNull() { return IsNull(tableTbl_MapFieldsSetup.ConActiveCustomYesColumn); }
            public void SetConActiveCustomYesNull() { this[tableTbl_MapFieldsSetup.ConActiveCustomYesColumn] = Convert.DBNull; }
            public bool IsConActiveCustomNoNull() { return IsNull(tableTbl_MapFieldsSetup.ConActiveCustomNoColumn); }
            public void SetConActiveCustomNoNull() { this[tableTbl_MapFieldsSetup.ConActiveCustomNoColumn] = Convert.DBNull; }
        }

        public class Tbl_SetupFileRow : DataRow {
            private Tbl_SetupFileDataTable tableTbl_SetupFile;

            internal Tbl_SetupFileRow(DataRowBuilder rb) : base(rb) {
                tableTbl_SetupFile = (Tbl_SetupFileDataTable)Table;
            }

            public string Path {
                get {
                    try {
                        return (string)this[tableTbl_SetupFile.PathColumn];
                    } catch (InvalidCastException e) {
                        throw new StrongTypingException("The value for column 'Path' in table 'Tbl_SetupFile' is DBNull.", e);
                    }
                }
                set { this[tableTbl_SetupFile.PathColumn] = value; }
            }

            public bool IsPathNull() { return IsNull(tableTbl_SetupFile.PathColumn); }
            public void SetPathNull() { this[tableTbl_SetupFile.PathColumn] = Convert.DBNull; }
        }

        public class Tbl_LoadGroupsSetupRow : DataRow {
            private Tbl_LoadGroupsSetupDataTable tableTbl_LoadGroupsSetup;

            internal Tbl_LoadGroupsSetupRow(DataRowBuilder rb) : base(rb) {
                tableTbl_LoadGroupsSetup = (Tbl_LoadGroupsSetupDataTable)Table;
            }

            private T GetValue<T>(DataColumn column, string columnName) {
                try {
                    return (T)this[column];
                } catch (InvalidCastException e) {
                    throw new StrongTypingException("The value for column '" + columnName + "' in table 'Tbl_LoadGroupsSetup' is DBNull.", e);
                }
            }

            public int Count {
                get { return GetValue<int>(tableTbl_LoadGroupsSetup.CountColumn, "Count"); }
                set { this[tableTbl_LoadGroupsSetup.CountColumn] = value; }
            }

            public string Group1 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Group1Column, "Group1"); }
                set { this[tableTbl_LoadGroupsSetup.Group1Column] = value; }
            }

            public string Group2 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Group2Column, "Group2"); }
                set { this[tableTbl_LoadGroupsSetup.Group2Column] = value; }
            }

            public string Group3 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Group3Column, "Group3"); }
                set { this[tableTbl_LoadGroupsSetup.Group3Column] = value; }
            }

            public string Group4 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Group4Column, "Group4"); }
                set { this[tableTbl_LoadGroupsSetup.Group4Column] = value; }
            }

            public string Rule1 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Rule1Column, "Rule1"); }
                set { this[tableTbl_LoadGroupsSetup.Rule1Column] = value; }
            }

            public string Rule2 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Rule2Column, "Rule2"); }
                set { this[tableTbl_LoadGroupsSetup.Rule2Column] = value; }
            }

            public string Rule3 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Rule3Column, "Rule3"); }
                set { this[tableTbl_LoadGroupsSetup.Rule3Column] = value; }
            }

            public string Rule4 {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.Rule4Column, "Rule4"); }
                set { this[tableTbl_LoadGroupsSetup.Rule4Column] = value; }
            }

            public string RuleDefault {
                get { return GetValue<string>(tableTbl_LoadGroupsSetup.RuleDefaultColumn, "RuleDefault"); }
                set { this[tableTbl_LoadGroupsSetup.RuleDefaultColumn] = value; }
            }

            public bool IsCountNull() { return IsNull(tableTbl_LoadGroupsSetup.CountColumn); }
            public void SetCountNull() { this[tableTbl_LoadGroupsSetup.CountColumn] = Convert.DBNull; }
            public bool IsGroup1Null() { return IsNull(tableTbl_LoadGroupsSetup.Group1Column); }
            public void SetGroup1Null() { this[tableTbl_LoadGroupsSetup.Group1Column] = Convert.DBNull; }
            public bool IsGroup2Null() { return IsNull(tableTbl_LoadGroupsSetup.Group2Column); }
            public void SetGroup2Null() { this[tableTbl_LoadGroupsSetup.Group2Column] = Convert.DBNull; }
            public bool IsGroup3Null() { return IsNull(tableTbl_LoadGroupsSetup.Group3Column); }
            public void SetGroup3Null() { this[tableTbl_LoadGroupsSetup.Group3Column] = Convert.DBNull; }
            public bool IsGroup4Null() { return IsNull(tableTbl_LoadGroupsSetup.Group4Column); }
            public void SetGroup4Null() { this[tableTbl_LoadGroupsSetup.Group4Column] = Convert.DBNull; }
            public bool IsRule1Null() { return IsNull(tableTbl_LoadGroupsSetup.Rule1Column); }
            public void SetRule1Null() { this[tableTbl_LoadGroupsSetup.Rule1Column] = Convert.DBNull; }
            public bool IsRule2Null() { return IsNull(tableTbl_LoadGroupsSetup.Rule2Column); }
            public void SetRule2Null() { this[tableTbl_LoadGroupsSetup.Rule2Column] = Convert.DBNull; }
            public bool IsRule3Null() { return IsNull(tableTbl_LoadGroupsSetup.Rule3Column); }
            public void SetRule3Null() { this[tableTbl_LoadGroupsSetup.Rule3Column] = Convert.DBNull; }
            public bool IsRule4Null() { return IsNull(tableTbl_LoadGroupsSetup.Rule4Column); }
            public void SetRule4Null() { this[tableTbl_LoadGroupsSetup.Rule4Column] = Convert.DBNull; }
            public bool IsRuleDefaultNull() { return IsNull(tableTbl_LoadGroupsSetup.RuleDefaultColumn); }
            public void SetRuleDefaultNull() { this[tableTbl_LoadGroupsSetup.RuleDefaultColumn] = Convert.DBNull; }
        }

        public class Tbl_MapFieldsSetupRowChangeEvent : EventArgs {
            private Tbl_MapFieldsSetupRow eventRow;
            private DataRowAction eventAction;

            public Tbl_MapFieldsSetupRowChangeEvent(Tbl_MapFieldsSetupRow row, DataRowAction action) {
                eventRow = row;
                eventAction = action;
            }

            public Tbl_MapFieldsSetupRow Row { get { return eventRow; } }
            public DataRowAction Action { get { return eventAction; } }
        }

        public class Tbl_SetupFileRowChangeEvent : EventArgs {
            private Tbl_SetupFileRow eventRow;
            private DataRowAction eventAction;

            public Tbl_SetupFileRowChangeEvent(Tbl_SetupFileRow row, DataRowAction action) {
                eventRow = row;
                eventAction = action;
            }

            public Tbl_SetupFileRow Row { get { return eventRow; } }
            public DataRowAction Action { get { return eventAction; } }
        }

        public class Tbl_LoadGroupsSetupRowChangeEvent : EventArgs {
            private Tbl_LoadGroupsSetupRow eventRow;
            private DataRowAction eventAction;

            public Tbl_LoadGroupsSetupRowChangeEvent(Tbl_LoadGroupsSetupRow row, DataRowAction action) {
                eventRow = row;
                eventAction = action;
            }

            public Tbl_LoadGroupsSetupRow Row { get { return eventRow; } }
            public DataRowAction Action { get { return eventAction; } }
        }

        public delegate void Tbl_LoadGroupsSetupRowChangeEventHandler(object sender, Tbl_LoadGroupsSetupRowChangeEvent e);

        public delegate void Tbl_MapFieldsSetupRowChangeEventHandler(object sender, Tbl_MapFieldsSetupRowChangeEvent e);

        public delegate void Tbl_SetupFileRowChangeEventHandler(object sender, Tbl_SetupFileRowChangeEvent e);
    }
}
