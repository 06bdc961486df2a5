#pragma warning disable 1591

namespace SYBELIA
{
    public partial class Frm_CreateSLD : global::System.Windows.Forms.Form
    {
        //Wird vom Windows Form-Designer benötigt.
        private global::System.ComponentModel.Container components = null;
        //Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
        //Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
        //Das Bearbeiten mit dem Code-Editor ist nicht möglich.
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new global::System.ComponentModel.Container();
            global::System.ComponentModel.ComponentResourceManager resources = new global::System.ComponentModel.ComponentResourceManager(typeof(Frm_CreateSLD));
            this.Txt_SetupFile = new global::System.Windows.Forms.TextBox();
            this.Lbl_SetupFile = new global::System.Windows.Forms.Label();
            this.Btn_ImportSetup = new global::System.Windows.Forms.Button();
            this.CB_MapLayer = new global::System.Windows.Forms.ComboBox();
            this.Lbl_MapLayer = new global::System.Windows.Forms.Label();
            this.CB_SectionName = new global::System.Windows.Forms.ComboBox();
            this.BindingSource1 = new global::System.Windows.Forms.BindingSource(this.components);
            this.DataSetCreateSLDTemp1 = new DataSetCreateSLDTemp();
            this.Lbl_SectionName = new global::System.Windows.Forms.Label();
            this.Lbl_GroupCode = new global::System.Windows.Forms.Label();
            this.CB_GroupCode = new global::System.Windows.Forms.ComboBox();
            this.BindingSource2 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_Phase = new global::System.Windows.Forms.Label();
            this.CB_Phase = new global::System.Windows.Forms.ComboBox();
            this.BindingSource3 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_kWh = new global::System.Windows.Forms.Label();
            this.CB_kWh = new global::System.Windows.Forms.ComboBox();
            this.BindingSource4 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_kW = new global::System.Windows.Forms.Label();
            this.CB_kW = new global::System.Windows.Forms.ComboBox();
            this.BindingSource5 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_kVA = new global::System.Windows.Forms.Label();
            this.CB_kVA = new global::System.Windows.Forms.ComboBox();
            this.BindingSource6 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_Consumer = new global::System.Windows.Forms.Label();
            this.CB_ConCount = new global::System.Windows.Forms.ComboBox();
            this.BindingSource7 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_kVAR = new global::System.Windows.Forms.Label();
            this.CB_kVAR = new global::System.Windows.Forms.ComboBox();
            this.BindingSource8 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_hP = new global::System.Windows.Forms.Label();
            this.CB_hP = new global::System.Windows.Forms.ComboBox();
            this.BindingSource9 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_MeterNum = new global::System.Windows.Forms.Label();
            this.CB_MeterNum = new global::System.Windows.Forms.ComboBox();
            this.BindingSource10 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Lbl_ConActive = new global::System.Windows.Forms.Label();
            this.CB_ConActive = new global::System.Windows.Forms.ComboBox();
            this.BindingSource11 = new global::System.Windows.Forms.BindingSource(this.components);
            this.Txt_FieldDataDescription = new global::System.Windows.Forms.TextBox();
            this.GB_MapFields = new global::System.Windows.Forms.GroupBox();
            this.TextBox9 = new global::System.Windows.Forms.TextBox();
            this.TextBox8 = new global::System.Windows.Forms.TextBox();
            this.TextBox7 = new global::System.Windows.Forms.TextBox();
            this.TextBox6 = new global::System.Windows.Forms.TextBox();
            this.TextBox5 = new global::System.Windows.Forms.TextBox();
            this.TextBox4 = new global::System.Windows.Forms.TextBox();
            this.TextBox3 = new global::System.Windows.Forms.TextBox();
            this.TextBox2 = new global::System.Windows.Forms.TextBox();
            this.Btn_ConActiveHelp = new global::System.Windows.Forms.Button();
            this.Txt_ConActiveCustomNo = new global::System.Windows.Forms.TextBox();
            this.Txt_ConActiveCustomYes = new global::System.Windows.Forms.TextBox();
            this.Lbl_ConActiveCustomNo = new global::System.Windows.Forms.Label();
            this.Lbl_ConActiveCustomYes = new global::System.Windows.Forms.Label();
            this.Chk_ConActiveCustom = new global::System.Windows.Forms.CheckBox();
            this.Txt_SectionNamePrefix = new global::System.Windows.Forms.TextBox();
            this.Chk_SectionNamePrefix = new global::System.Windows.Forms.CheckBox();
            this.GB_LoadGroups = new global::System.Windows.Forms.GroupBox();
            this.Lbl_PBCreateSLD = new global::System.Windows.Forms.Label();
            this.Btn_ExportSLD = new global::System.Windows.Forms.Button();
            this.PB_CreateSLD = new global::System.Windows.Forms.ProgressBar();
            this.TextBox1 = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup4Rule = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup3Rule = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup2Rule = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup1Rule = new global::System.Windows.Forms.TextBox();
            this.CB_LoadGroupDefaultRule = new global::System.Windows.Forms.ComboBox();
            this.Lbl_LoadGroupDefaultRule = new global::System.Windows.Forms.Label();
            this.Lbl_LoadGroup4Rule = new global::System.Windows.Forms.Label();
            this.Lbl_LoadGroup3Rule = new global::System.Windows.Forms.Label();
            this.Lbl_LoadGroup2Rule = new global::System.Windows.Forms.Label();
            this.Txt_AssignLoadGroupDescription = new global::System.Windows.Forms.TextBox();
            this.Lbl_LoadGroup1Rule = new global::System.Windows.Forms.Label();
            this.Txt_LoadGroup4 = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup3 = new global::System.Windows.Forms.TextBox();
            this.Lbl_LoadGroup4 = new global::System.Windows.Forms.Label();
            this.Lbl_LoadGroup3 = new global::System.Windows.Forms.Label();
            this.Txt_LoadGroup2 = new global::System.Windows.Forms.TextBox();
            this.Txt_LoadGroup1 = new global::System.Windows.Forms.TextBox();
            this.Lbl_LoadGroup2 = new global::System.Windows.Forms.Label();
            this.Lbl_LoadGroup1 = new global::System.Windows.Forms.Label();
            this.Txt_DefineLoadGroupDescription = new global::System.Windows.Forms.TextBox();
            this.CB_LoadGroupCount = new global::System.Windows.Forms.ComboBox();
            this.Lbl_LoadGroupCount = new global::System.Windows.Forms.Label();
            this.Btn_Back = new global::System.Windows.Forms.Button();
            this.Btn_Next = new global::System.Windows.Forms.Button();
            this.Btn_Cancel = new global::System.Windows.Forms.Button();
            this.Btn_Help = new global::System.Windows.Forms.Button();
            this.Btn_SaveSetup = new global::System.Windows.Forms.Button();
            this.Btn_SaveSetupAs = new global::System.Windows.Forms.Button();
            this.Btn_ResetSetup = new global::System.Windows.Forms.Button();
            this.Btn_DeleteSetup = new global::System.Windows.Forms.Button();
            this.DataSetCreateSLD1 = new DataSetCreateSLD();
            this.OpenFileDialogSetupPath = new global::System.Windows.Forms.OpenFileDialog();
            this.SaveFileDialog1 = new global::System.Windows.Forms.SaveFileDialog();
            this.DataSetCreateSLDMain1 = new DataSetCreateSLDMain();
            this.DT_PreSLDBindingSource = new global::System.Windows.Forms.BindingSource(this.components);
            this.DT_PreSLDDataGridView = new global::System.Windows.Forms.DataGridView();
            this.DataGridViewTextBoxColumn1 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn2 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn3 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn4 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn5 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn6 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn7 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn8 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn9 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn10 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn11 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DT_SLDBindingSource = new global::System.Windows.Forms.BindingSource(this.components);
            this.DT_SLDDataGridView = new global::System.Windows.Forms.DataGridView();
            this.DataGridViewTextBoxColumn12 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn13 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn14 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn15 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn16 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn17 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn18 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn19 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn20 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn21 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn22 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn23 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn24 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn25 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn26 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn27 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn28 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn29 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn30 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn31 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn32 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn33 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DT_UniqueBindingSource = new global::System.Windows.Forms.BindingSource(this.components);
            this.DT_UniqueDataGridView = new global::System.Windows.Forms.DataGridView();
            this.DataGridViewTextBoxColumn34 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DT_InactiveSLDBindingSource = new global::System.Windows.Forms.BindingSource(this.components);
            this.DT_InactiveSLDDataGridView = new global::System.Windows.Forms.DataGridView();
            this.DataGridViewTextBoxColumn35 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn36 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn37 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn38 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn39 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn40 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn41 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn42 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn43 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn44 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            this.DataGridViewTextBoxColumn45 = new global::System.Windows.Forms.DataGridViewTextBoxColumn();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLDTemp1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource2).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource3).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource4).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource5).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource6).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource7).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource8).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource9).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource10).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource11).BeginInit();
            this.GB_MapFields.SuspendLayout();
            this.GB_LoadGroups.SuspendLayout();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLD1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLDMain1).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_PreSLDBindingSource).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_PreSLDDataGridView).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_SLDBindingSource).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_SLDDataGridView).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_UniqueBindingSource).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_UniqueDataGridView).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_InactiveSLDBindingSource).BeginInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_InactiveSLDDataGridView).BeginInit();
            this.SuspendLayout();
            // 
            // Txt_SetupFile
            // 
            this.Txt_SetupFile.Location = new global::System.Drawing.Point(100, 22);
            this.Txt_SetupFile.Name = "Txt_SetupFile";
            this.Txt_SetupFile.ReadOnly = true;
            this.Txt_SetupFile.Size = new global::System.Drawing.Size(515, 20);
            this.Txt_SetupFile.TabIndex = 0;
            // 
            // Lbl_SetupFile
            // 
            this.Lbl_SetupFile.AutoSize = true;
            this.Lbl_SetupFile.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_SetupFile.Location = new global::System.Drawing.Point(12, 26);
            this.Lbl_SetupFile.Name = "Lbl_SetupFile";
            this.Lbl_SetupFile.Size = new global::System.Drawing.Size(82, 16);
            this.Lbl_SetupFile.TabIndex = 1;
            this.Lbl_SetupFile.Text = "Setup File:";
            // 
            // Btn_ImportSetup
            // 
            this.Btn_ImportSetup.Location = new global::System.Drawing.Point(508, 48);
            this.Btn_ImportSetup.Name = "Btn_ImportSetup";
            this.Btn_ImportSetup.Size = new global::System.Drawing.Size(107, 23);
            this.Btn_ImportSetup.TabIndex = 2;
            this.Btn_ImportSetup.Text = "Import Setup...";
            this.Btn_ImportSetup.UseVisualStyleBackColor = true;
            this.Btn_ImportSetup.Click += new global::System.EventHandler(this.Btn_ImportSetup_Click);
            // 
            // CB_MapLayer
            // 
            this.CB_MapLayer.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_MapLayer.FormattingEnabled = true;
            this.CB_MapLayer.Location = new global::System.Drawing.Point(99, 69);
            this.CB_MapLayer.Name = "CB_MapLayer";
            this.CB_MapLayer.Size = new global::System.Drawing.Size(310, 21);
            this.CB_MapLayer.TabIndex = 3;
            this.CB_MapLayer.SelectedValueChanged += new global::System.EventHandler(this.CB_MapLayer_SelectedValueChanged);
            this.CB_MapLayer.TextChanged += new global::System.EventHandler(this.CB_MapLayer_TextChanged);
            // 
            // Lbl_MapLayer
            // 
            this.Lbl_MapLayer.AutoSize = true;
            this.Lbl_MapLayer.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_MapLayer.Location = new global::System.Drawing.Point(11, 74);
            this.Lbl_MapLayer.Name = "Lbl_MapLayer";
            this.Lbl_MapLayer.Size = new global::System.Drawing.Size(85, 16);
            this.Lbl_MapLayer.TabIndex = 4;
            this.Lbl_MapLayer.Text = "Map Layer:";
            // 
            // CB_SectionName
            // 
            this.CB_SectionName.DataSource = this.BindingSource1;
            this.CB_SectionName.DisplayMember = "FieldNames";
            this.CB_SectionName.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_SectionName.Enabled = false;
            this.CB_SectionName.FormattingEnabled = true;
            this.CB_SectionName.Location = new global::System.Drawing.Point(209, 112);
            this.CB_SectionName.Name = "CB_SectionName";
            this.CB_SectionName.Size = new global::System.Drawing.Size(370, 21);
            this.CB_SectionName.TabIndex = 5;
            // 
            // BindingSource1
            // 
            this.BindingSource1.DataMember = "Tbl_FieldNames";
            this.BindingSource1.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // DataSetCreateSLDTemp1
            // 
            this.DataSetCreateSLDTemp1.DataSetName = "DataSetCreateSLDTemp";
            this.DataSetCreateSLDTemp1.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            // 
            // Lbl_SectionName
            // 
            this.Lbl_SectionName.AutoSize = true;
            this.Lbl_SectionName.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_SectionName.Location = new global::System.Drawing.Point(32, 117);
            this.Lbl_SectionName.Name = "Lbl_SectionName";
            this.Lbl_SectionName.Size = new global::System.Drawing.Size(173, 16);
            this.Lbl_SectionName.TabIndex = 7;
            this.Lbl_SectionName.Text = "**Section Name..............";
            // 
            // Lbl_GroupCode
            // 
            this.Lbl_GroupCode.AutoSize = true;
            this.Lbl_GroupCode.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_GroupCode.Location = new global::System.Drawing.Point(32, 170);
            this.Lbl_GroupCode.Name = "Lbl_GroupCode";
            this.Lbl_GroupCode.Size = new global::System.Drawing.Size(174, 16);
            this.Lbl_GroupCode.TabIndex = 9;
            this.Lbl_GroupCode.Text = "**Load Group Code........";
            // 
            // CB_GroupCode
            // 
            this.CB_GroupCode.DataSource = this.BindingSource2;
            this.CB_GroupCode.DisplayMember = "FieldNames";
            this.CB_GroupCode.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_GroupCode.Enabled = false;
            this.CB_GroupCode.FormattingEnabled = true;
            this.CB_GroupCode.Location = new global::System.Drawing.Point(209, 165);
            this.CB_GroupCode.Name = "CB_GroupCode";
            this.CB_GroupCode.Size = new global::System.Drawing.Size(370, 21);
            this.CB_GroupCode.TabIndex = 8;
            // 
            // BindingSource2
            // 
            this.BindingSource2.DataMember = "Tbl_FieldNames";
            this.BindingSource2.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_Phase
            // 
            this.Lbl_Phase.AutoSize = true;
            this.Lbl_Phase.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_Phase.Location = new global::System.Drawing.Point(32, 197);
            this.Lbl_Phase.Name = "Lbl_Phase";
            this.Lbl_Phase.Size = new global::System.Drawing.Size(172, 16);
            this.Lbl_Phase.TabIndex = 11;
            this.Lbl_Phase.Text = "**Phase...........................";
            // 
            // CB_Phase
            // 
            this.CB_Phase.DataSource = this.BindingSource3;
            this.CB_Phase.DisplayMember = "FieldNames";
            this.CB_Phase.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_Phase.Enabled = false;
            this.CB_Phase.FormattingEnabled = true;
            this.CB_Phase.Location = new global::System.Drawing.Point(209, 192);
            this.CB_Phase.Name = "CB_Phase";
            this.CB_Phase.Size = new global::System.Drawing.Size(370, 21);
            this.CB_Phase.TabIndex = 10;
            // 
            // BindingSource3
            // 
            this.BindingSource3.DataMember = "Tbl_FieldNames";
            this.BindingSource3.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_kWh
            // 
            this.Lbl_kWh.AutoSize = true;
            this.Lbl_kWh.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_kWh.Location = new global::System.Drawing.Point(32, 224);
            this.Lbl_kWh.Name = "Lbl_kWh";
            this.Lbl_kWh.Size = new global::System.Drawing.Size(172, 16);
            this.Lbl_kWh.TabIndex = 13;
            this.Lbl_kWh.Text = "*kWh................................";
            // 
            // CB_kWh
            // 
            this.CB_kWh.DataSource = this.BindingSource4;
            this.CB_kWh.DisplayMember = "FieldNames";
            this.CB_kWh.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_kWh.Enabled = false;
            this.CB_kWh.FormattingEnabled = true;
            this.CB_kWh.Location = new global::System.Drawing.Point(209, 219);
            this.CB_kWh.Name = "CB_kWh";
            this.CB_kWh.Size = new global::System.Drawing.Size(326, 21);
            this.CB_kWh.TabIndex = 12;
            // 
            // BindingSource4
            // 
            this.BindingSource4.DataMember = "Tbl_FieldNames";
            this.BindingSource4.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_kW
            // 
            this.Lbl_kW.AutoSize = true;
            this.Lbl_kW.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_kW.Location = new global::System.Drawing.Point(32, 251);
            this.Lbl_kW.Name = "Lbl_kW";
            this.Lbl_kW.Size = new global::System.Drawing.Size(172, 16);
            this.Lbl_kW.TabIndex = 15;
            this.Lbl_kW.Text = "*kW..................................";
            // 
            // CB_kW
            // 
            this.CB_kW.DataSource = this.BindingSource5;
            this.CB_kW.DisplayMember = "FieldNames";
            this.CB_kW.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_kW.Enabled = false;
            this.CB_kW.FormattingEnabled = true;
            this.CB_kW.Location = new global::System.Drawing.Point(209, 246);
            this.CB_kW.Name = "CB_kW";
            this.CB_kW.Size = new global::System.Drawing.Size(326, 21);
            this.CB_kW.TabIndex = 14;
            // 
            // BindingSource5
            // 
            this.BindingSource5.DataMember = "Tbl_FieldNames";
            this.BindingSource5.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_kVA
            // 
            this.Lbl_kVA.AutoSize = true;
            this.Lbl_kVA.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_kVA.Location = new global::System.Drawing.Point(32, 278);
            this.Lbl_kVA.Name = "Lbl_kVA";
            this.Lbl_kVA.Size = new global::System.Drawing.Size(174, 16);
            this.Lbl_kVA.TabIndex = 17;
            this.Lbl_kVA.Text = "*Transformer kVA...........";
            // 
            // CB_kVA
            // 
            this.CB_kVA.DataSource = this.BindingSource6;
            this.CB_kVA.DisplayMember = "FieldNames";
            this.CB_kVA.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_kVA.Enabled = false;
            this.CB_kVA.FormattingEnabled = true;
            this.CB_kVA.Location = new global::System.Drawing.Point(209, 273);
            this.CB_kVA.Name = "CB_kVA";
            this.CB_kVA.Size = new global::System.Drawing.Size(326, 21);
            this.CB_kVA.TabIndex = 16;
            // 
            // BindingSource6
            // 
            this.BindingSource6.DataMember = "Tbl_FieldNames";
            this.BindingSource6.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_Consumer
            // 
            this.Lbl_Consumer.AutoSize = true;
            this.Lbl_Consumer.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_Consumer.Location = new global::System.Drawing.Point(32, 305);
            this.Lbl_Consumer.Name = "Lbl_Consumer";
            this.Lbl_Consumer.Size = new global::System.Drawing.Size(172, 16);
            this.Lbl_Consumer.TabIndex = 19;
            this.Lbl_Consumer.Text = "Consumer Count.............";
            // 
            // CB_ConCount
            // 
            this.CB_ConCount.DataSource = this.BindingSource7;
            this.CB_ConCount.DisplayMember = "FieldNames";
            this.CB_ConCount.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_ConCount.Enabled = false;
            this.CB_ConCount.FormattingEnabled = true;
            this.CB_ConCount.Location = new global::System.Drawing.Point(209, 300);
            this.CB_ConCount.Name = "CB_ConCount";
            this.CB_ConCount.Size = new global::System.Drawing.Size(326, 21);
            this.CB_ConCount.TabIndex = 18;
            // 
            // BindingSource7
            // 
            this.BindingSource7.DataMember = "Tbl_FieldNames";
            this.BindingSource7.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_kVAR
            // 
            this.Lbl_kVAR.AutoSize = true;
            this.Lbl_kVAR.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_kVAR.Location = new global::System.Drawing.Point(32, 332);
            this.Lbl_kVAR.Name = "Lbl_kVAR";
            this.Lbl_kVAR.Size = new global::System.Drawing.Size(171, 16);
            this.Lbl_kVAR.TabIndex = 21;
            this.Lbl_kVAR.Text = "kVAR...............................";
            // 
            // CB_kVAR
            // 
            this.CB_kVAR.DataSource = this.BindingSource8;
            this.CB_kVAR.DisplayMember = "FieldNames";
            this.CB_kVAR.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_kVAR.Enabled = false;
            this.CB_kVAR.FormattingEnabled = true;
            this.CB_kVAR.Location = new global::System.Drawing.Point(209, 327);
            this.CB_kVAR.Name = "CB_kVAR";
            this.CB_kVAR.Size = new global::System.Drawing.Size(326, 21);
            this.CB_kVAR.TabIndex = 20;
            // 
            // BindingSource8
            // 
            this.BindingSource8.DataMember = "Tbl_FieldNames";
            this.BindingSource8.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_hP
            // 
            this.Lbl_hP.AutoSize = true;
            this.Lbl_hP.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_hP.Location = new global::System.Drawing.Point(32, 359);
            this.Lbl_hP.Name = "Lbl_hP";
            this.Lbl_hP.Size = new global::System.Drawing.Size(173, 16);
            this.Lbl_hP.TabIndex = 23;
            this.Lbl_hP.Text = "Horse Power...................";
            // 
            // CB_hP
            // 
            this.CB_hP.DataSource = this.BindingSource9;
            this.CB_hP.DisplayMember = "FieldNames";
            this.CB_hP.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_hP.Enabled = false;
            this.CB_hP.FormattingEnabled = true;
            this.CB_hP.Location = new global::System.Drawing.Point(209, 354);
            this.CB_hP.Name = "CB_hP";
            this.CB_hP.Size = new global::System.Drawing.Size(326, 21);
            this.CB_hP.TabIndex = 22;
            // 
            // BindingSource9
            // 
            this.BindingSource9.DataMember = "Tbl_FieldNames";
            this.BindingSource9.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_MeterNum
            // 
            this.Lbl_MeterNum.AutoSize = true;
            this.Lbl_MeterNum.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_MeterNum.Location = new global::System.Drawing.Point(32, 386);
            this.Lbl_MeterNum.Name = "Lbl_MeterNum";
            this.Lbl_MeterNum.Size = new global::System.Drawing.Size(173, 16);
            this.Lbl_MeterNum.TabIndex = 25;
            this.Lbl_MeterNum.Text = "Meter Number.................";
            // 
            // CB_MeterNum
            // 
            this.CB_MeterNum.DataSource = this.BindingSource10;
            this.CB_MeterNum.DisplayMember = "FieldNames";
            this.CB_MeterNum.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_MeterNum.Enabled = false;
            this.CB_MeterNum.FormattingEnabled = true;
            this.CB_MeterNum.Location = new global::System.Drawing.Point(209, 381);
            this.CB_MeterNum.Name = "CB_MeterNum";
            this.CB_MeterNum.Size = new global::System.Drawing.Size(326, 21);
            this.CB_MeterNum.TabIndex = 24;
            // 
            // BindingSource10
            // 
            this.BindingSource10.DataMember = "Tbl_FieldNames";
            this.BindingSource10.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Lbl_ConActive
            // 
            this.Lbl_ConActive.AutoSize = true;
            this.Lbl_ConActive.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_ConActive.Location = new global::System.Drawing.Point(32, 413);
            this.Lbl_ConActive.Name = "Lbl_ConActive";
            this.Lbl_ConActive.Size = new global::System.Drawing.Size(176, 16);
            this.Lbl_ConActive.TabIndex = 27;
            this.Lbl_ConActive.Text = "Consumer Active.............";
            // 
            // CB_ConActive
            // 
            this.CB_ConActive.DataSource = this.BindingSource11;
            this.CB_ConActive.DisplayMember = "FieldNames";
            this.CB_ConActive.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_ConActive.Enabled = false;
            this.CB_ConActive.FormattingEnabled = true;
            this.CB_ConActive.Location = new global::System.Drawing.Point(209, 408);
            this.CB_ConActive.Name = "CB_ConActive";
            this.CB_ConActive.Size = new global::System.Drawing.Size(326, 21);
            this.CB_ConActive.TabIndex = 26;
            // 
            // BindingSource11
            // 
            this.BindingSource11.DataMember = "Tbl_FieldNames";
            this.BindingSource11.DataSource = this.DataSetCreateSLDTemp1;
            // 
            // Txt_FieldDataDescription
            // 
            this.Txt_FieldDataDescription.BackColor = global::System.Drawing.SystemColors.Control;
            this.Txt_FieldDataDescription.BorderStyle = global::System.Windows.Forms.BorderStyle.FixedSingle;
            this.Txt_FieldDataDescription.Location = new global::System.Drawing.Point(6, 19);
            this.Txt_FieldDataDescription.Multiline = true;
            this.Txt_FieldDataDescription.Name = "Txt_FieldDataDescription";
            this.Txt_FieldDataDescription.ReadOnly = true;
            this.Txt_FieldDataDescription.Size = new global::System.Drawing.Size(588, 44);
            this.Txt_FieldDataDescription.TabIndex = 28;
            this.Txt_FieldDataDescription.Text = resources.GetString("Txt_FieldDataDescription.Text");
            // 
            // GB_MapFields
            // 
            this.GB_MapFields.Controls.Add(this.TextBox9);
            this.GB_MapFields.Controls.Add(this.TextBox8);
            this.GB_MapFields.Controls.Add(this.TextBox7);
            this.GB_MapFields.Controls.Add(this.TextBox6);
            this.GB_MapFields.Controls.Add(this.TextBox5);
            this.GB_MapFields.Controls.Add(this.TextBox4);
            this.GB_MapFields.Controls.Add(this.TextBox3);
            this.GB_MapFields.Controls.Add(this.TextBox2);
            this.GB_MapFields.Controls.Add(this.Btn_ConActiveHelp);
            this.GB_MapFields.Controls.Add(this.Lbl_MapLayer);
            this.GB_MapFields.Controls.Add(this.CB_MapLayer);
            this.GB_MapFields.Controls.Add(this.Txt_ConActiveCustomNo);
            this.GB_MapFields.Controls.Add(this.Txt_ConActiveCustomYes);
            this.GB_MapFields.Controls.Add(this.Lbl_ConActiveCustomNo);
            this.GB_MapFields.Controls.Add(this.Lbl_ConActiveCustomYes);
            this.GB_MapFields.Controls.Add(this.Chk_ConActiveCustom);
            this.GB_MapFields.Controls.Add(this.Txt_SectionNamePrefix);
            this.GB_MapFields.Controls.Add(this.Chk_SectionNamePrefix);
            this.GB_MapFields.Controls.Add(this.Txt_FieldDataDescription);
            this.GB_MapFields.Controls.Add(this.CB_SectionName);
            this.GB_MapFields.Controls.Add(this.Lbl_ConActive);
            this.GB_MapFields.Controls.Add(this.Lbl_SectionName);
            this.GB_MapFields.Controls.Add(this.CB_ConActive);
            this.GB_MapFields.Controls.Add(this.CB_GroupCode);
            this.GB_MapFields.Controls.Add(this.Lbl_MeterNum);
            this.GB_MapFields.Controls.Add(this.Lbl_GroupCode);
            this.GB_MapFields.Controls.Add(this.CB_MeterNum);
            this.GB_MapFields.Controls.Add(this.CB_Phase);
            this.GB_MapFields.Controls.Add(this.Lbl_hP);
            this.GB_MapFields.Controls.Add(this.Lbl_Phase);
            this.GB_MapFields.Controls.Add(this.CB_hP);
            this.GB_MapFields.Controls.Add(this.CB_kWh);
            this.GB_MapFields.Controls.Add(this.Lbl_kVAR);
            this.GB_MapFields.Controls.Add(this.Lbl_kWh);
            this.GB_MapFields.Controls.Add(this.CB_kVAR);
            this.GB_MapFields.Controls.Add(this.CB_kW);
            this.GB_MapFields.Controls.Add(this.Lbl_Consumer);
            this.GB_MapFields.Controls.Add(this.Lbl_kW);
            this.GB_MapFields.Controls.Add(this.CB_ConCount);
            this.GB_MapFields.Controls.Add(this.CB_kVA);
            this.GB_MapFields.Controls.Add(this.Lbl_kVA);
            this.GB_MapFields.Location = new global::System.Drawing.Point(15, 77);
            this.GB_MapFields.Name = "GB_MapFields";
            this.GB_MapFields.Size = new global::System.Drawing.Size(600, 598);
            this.GB_MapFields.TabIndex = 29;
            this.GB_MapFields.TabStop = false;
            this.GB_MapFields.Text = "Map Field Data";
            // 
            // TextBox9
            // 
            this.TextBox9.Location = new global::System.Drawing.Point(541, 408);
            this.TextBox9.Name = "TextBox9";
            this.TextBox9.ReadOnly = true;
            this.TextBox9.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox9.TabIndex = 45;
            this.TextBox9.Text = "1";
            this.TextBox9.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox8
            // 
            this.TextBox8.Location = new global::System.Drawing.Point(541, 382);
            this.TextBox8.Name = "TextBox8";
            this.TextBox8.ReadOnly = true;
            this.TextBox8.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox8.TabIndex = 44;
            this.TextBox8.Text = "\"\"";
            this.TextBox8.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox7
            // 
            this.TextBox7.Location = new global::System.Drawing.Point(541, 355);
            this.TextBox7.Name = "TextBox7";
            this.TextBox7.ReadOnly = true;
            this.TextBox7.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox7.TabIndex = 43;
            this.TextBox7.Text = "0";
            this.TextBox7.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox6
            // 
            this.TextBox6.Location = new global::System.Drawing.Point(541, 328);
            this.TextBox6.Name = "TextBox6";
            this.TextBox6.ReadOnly = true;
            this.TextBox6.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox6.TabIndex = 42;
            this.TextBox6.Text = "0";
            this.TextBox6.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox5
            // 
            this.TextBox5.Location = new global::System.Drawing.Point(541, 301);
            this.TextBox5.Name = "TextBox5";
            this.TextBox5.ReadOnly = true;
            this.TextBox5.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox5.TabIndex = 41;
            this.TextBox5.Text = "1";
            this.TextBox5.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox4
            // 
            this.TextBox4.Location = new global::System.Drawing.Point(541, 274);
            this.TextBox4.Name = "TextBox4";
            this.TextBox4.ReadOnly = true;
            this.TextBox4.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox4.TabIndex = 40;
            this.TextBox4.Text = "0";
            this.TextBox4.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox3
            // 
            this.TextBox3.Location = new global::System.Drawing.Point(542, 247);
            this.TextBox3.Name = "TextBox3";
            this.TextBox3.ReadOnly = true;
            this.TextBox3.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox3.TabIndex = 39;
            this.TextBox3.Text = "0";
            this.TextBox3.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // TextBox2
            // 
            this.TextBox2.Location = new global::System.Drawing.Point(541, 220);
            this.TextBox2.Name = "TextBox2";
            this.TextBox2.ReadOnly = true;
            this.TextBox2.Size = new global::System.Drawing.Size(38, 20);
            this.TextBox2.TabIndex = 38;
            this.TextBox2.Text = "0";
            this.TextBox2.TextAlign = global::System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // Btn_ConActiveHelp
            // 
            this.Btn_ConActiveHelp.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Btn_ConActiveHelp.Location = new global::System.Drawing.Point(257, 433);
            this.Btn_ConActiveHelp.Name = "Btn_ConActiveHelp";
            this.Btn_ConActiveHelp.Size = new global::System.Drawing.Size(51, 23);
            this.Btn_ConActiveHelp.TabIndex = 37;
            this.Btn_ConActiveHelp.Text = "...";
            this.Btn_ConActiveHelp.UseVisualStyleBackColor = true;
            this.Btn_ConActiveHelp.Click += new global::System.EventHandler(this.Btn_ConActiveHelp_Click);
            // 
            // Txt_ConActiveCustomNo
            // 
            this.Txt_ConActiveCustomNo.Enabled = false;
            this.Txt_ConActiveCustomNo.Location = new global::System.Drawing.Point(252, 486);
            this.Txt_ConActiveCustomNo.Name = "Txt_ConActiveCustomNo";
            this.Txt_ConActiveCustomNo.Size = new global::System.Drawing.Size(327, 20);
            this.Txt_ConActiveCustomNo.TabIndex = 35;
            // 
            // Txt_ConActiveCustomYes
            // 
            this.Txt_ConActiveCustomYes.Enabled = false;
            this.Txt_ConActiveCustomYes.Location = new global::System.Drawing.Point(252, 460);
            this.Txt_ConActiveCustomYes.Name = "Txt_ConActiveCustomYes";
            this.Txt_ConActiveCustomYes.Size = new global::System.Drawing.Size(327, 20);
            this.Txt_ConActiveCustomYes.TabIndex = 34;
            // 
            // Lbl_ConActiveCustomNo
            // 
            this.Lbl_ConActiveCustomNo.AutoSize = true;
            this.Lbl_ConActiveCustomNo.Location = new global::System.Drawing.Point(113, 493);
            this.Lbl_ConActiveCustomNo.Name = "Lbl_ConActiveCustomNo";
            this.Lbl_ConActiveCustomNo.Size = new global::System.Drawing.Size(136, 13);
            this.Lbl_ConActiveCustomNo.TabIndex = 33;
            this.Lbl_ConActiveCustomNo.Text = "No (listed value(s) = 0)........";
            // 
            // Lbl_ConActiveCustomYes
            // 
            this.Lbl_ConActiveCustomYes.AutoSize = true;
            this.Lbl_ConActiveCustomYes.Location = new global::System.Drawing.Point(113, 467);
            this.Lbl_ConActiveCustomYes.Name = "Lbl_ConActiveCustomYes";
            this.Lbl_ConActiveCustomYes.Size = new global::System.Drawing.Size(134, 13);
            this.Lbl_ConActiveCustomYes.TabIndex = 32;
            this.Lbl_ConActiveCustomYes.Text = "Yes (listed value(s) = 1)......";
            // 
            // Chk_ConActiveCustom
            // 
            this.Chk_ConActiveCustom.AutoSize = true;
            this.Chk_ConActiveCustom.Enabled = false;
            this.Chk_ConActiveCustom.Location = new global::System.Drawing.Point(78, 435);
            this.Chk_ConActiveCustom.Name = "Chk_ConActiveCustom";
            this.Chk_ConActiveCustom.Size = new global::System.Drawing.Size(178, 17);
            this.Chk_ConActiveCustom.TabIndex = 31;
            this.Chk_ConActiveCustom.Text = "Define Consumer Active Values:";
            this.Chk_ConActiveCustom.UseVisualStyleBackColor = true;
            this.Chk_ConActiveCustom.CheckedChanged += new global::System.EventHandler(this.Chk_ConActiveCustom_CheckedChanged);
            // 
            // Txt_SectionNamePrefix
            // 
            this.Txt_SectionNamePrefix.Enabled = false;
            this.Txt_SectionNamePrefix.Location = new global::System.Drawing.Point(252, 139);
            this.Txt_SectionNamePrefix.Name = "Txt_SectionNamePrefix";
            this.Txt_SectionNamePrefix.Size = new global::System.Drawing.Size(327, 20);
            this.Txt_SectionNamePrefix.TabIndex = 30;
            // 
            // Chk_SectionNamePrefix
            // 
            this.Chk_SectionNamePrefix.AutoSize = true;
            this.Chk_SectionNamePrefix.Enabled = false;
            this.Chk_SectionNamePrefix.Location = new global::System.Drawing.Point(78, 142);
            this.Chk_SectionNamePrefix.Name = "Chk_SectionNamePrefix";
            this.Chk_SectionNamePrefix.Size = new global::System.Drawing.Size(171, 17);
            this.Chk_SectionNamePrefix.TabIndex = 29;
            this.Chk_SectionNamePrefix.Text = "Add Prefix to Section Name.....";
            this.Chk_SectionNamePrefix.UseVisualStyleBackColor = true;
            this.Chk_SectionNamePrefix.CheckedChanged += new global::System.EventHandler(this.Chk_SectionNamePrefix_CheckedChanged);
            // 
            // GB_LoadGroups
            // 
            this.GB_LoadGroups.Controls.Add(this.Lbl_PBCreateSLD);
            this.GB_LoadGroups.Controls.Add(this.Btn_ExportSLD);
            this.GB_LoadGroups.Controls.Add(this.PB_CreateSLD);
            this.GB_LoadGroups.Controls.Add(this.TextBox1);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup4Rule);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup3Rule);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup2Rule);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup1Rule);
            this.GB_LoadGroups.Controls.Add(this.CB_LoadGroupDefaultRule);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroupDefaultRule);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup4Rule);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup3Rule);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup2Rule);
            this.GB_LoadGroups.Controls.Add(this.Txt_AssignLoadGroupDescription);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup1Rule);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup4);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup3);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup4);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup3);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup2);
            this.GB_LoadGroups.Controls.Add(this.Txt_LoadGroup1);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup2);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroup1);
            this.GB_LoadGroups.Controls.Add(this.Txt_DefineLoadGroupDescription);
            this.GB_LoadGroups.Controls.Add(this.CB_LoadGroupCount);
            this.GB_LoadGroups.Controls.Add(this.Lbl_LoadGroupCount);
            this.GB_LoadGroups.Location = new global::System.Drawing.Point(15, 77);
            this.GB_LoadGroups.Name = "GB_LoadGroups";
            this.GB_LoadGroups.Size = new global::System.Drawing.Size(600, 598);
            this.GB_LoadGroups.TabIndex = 30;
            this.GB_LoadGroups.TabStop = false;
            this.GB_LoadGroups.Text = "Load Groups";
            // 
            // Lbl_PBCreateSLD
            // 
            this.Lbl_PBCreateSLD.AutoSize = true;
            this.Lbl_PBCreateSLD.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_PBCreateSLD.Location = new global::System.Drawing.Point(6, 491);
            this.Lbl_PBCreateSLD.Name = "Lbl_PBCreateSLD";
            this.Lbl_PBCreateSLD.Size = new global::System.Drawing.Size(51, 15);
            this.Lbl_PBCreateSLD.TabIndex = 40;
            this.Lbl_PBCreateSLD.Text = "Label1";
            this.Lbl_PBCreateSLD.Visible = false;
            // 
            // Btn_ExportSLD
            // 
            this.Btn_ExportSLD.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Btn_ExportSLD.Location = new global::System.Drawing.Point(476, 550);
            this.Btn_ExportSLD.Name = "Btn_ExportSLD";
            this.Btn_ExportSLD.Size = new global::System.Drawing.Size(118, 40);
            this.Btn_ExportSLD.TabIndex = 60;
            this.Btn_ExportSLD.Text = "Export SLD...";
            this.Btn_ExportSLD.UseVisualStyleBackColor = true;
            this.Btn_ExportSLD.Click += new global::System.EventHandler(this.Btn_ExportSLD_Click);
            // 
            // PB_CreateSLD
            // 
            this.PB_CreateSLD.Location = new global::System.Drawing.Point(6, 510);
            this.PB_CreateSLD.Name = "PB_CreateSLD";
            this.PB_CreateSLD.Size = new global::System.Drawing.Size(588, 23);
            this.PB_CreateSLD.TabIndex = 39;
            this.PB_CreateSLD.Visible = false;
            // 
            // TextBox1
            // 
            this.TextBox1.BackColor = global::System.Drawing.SystemColors.Control;
            this.TextBox1.BorderStyle = global::System.Windows.Forms.BorderStyle.FixedSingle;
            this.TextBox1.Location = new global::System.Drawing.Point(6, 366);
            this.TextBox1.Multiline = true;
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new global::System.Drawing.Size(588, 30);
            this.TextBox1.TabIndex = 59;
            this.TextBox1.Text = "****Add text to Assign Load Group  Description";
            this.TextBox1.Visible = false;
            // 
            // Txt_LoadGroup4Rule
            // 
            this.Txt_LoadGroup4Rule.Enabled = false;
            this.Txt_LoadGroup4Rule.Location = new global::System.Drawing.Point(338, 306);
            this.Txt_LoadGroup4Rule.Name = "Txt_LoadGroup4Rule";
            this.Txt_LoadGroup4Rule.Size = new global::System.Drawing.Size(256, 20);
            this.Txt_LoadGroup4Rule.TabIndex = 58;
            // 
            // Txt_LoadGroup3Rule
            // 
            this.Txt_LoadGroup3Rule.Enabled = false;
            this.Txt_LoadGroup3Rule.Location = new global::System.Drawing.Point(338, 279);
            this.Txt_LoadGroup3Rule.Name = "Txt_LoadGroup3Rule";
            this.Txt_LoadGroup3Rule.Size = new global::System.Drawing.Size(256, 20);
            this.Txt_LoadGroup3Rule.TabIndex = 57;
            // 
            // Txt_LoadGroup2Rule
            // 
            this.Txt_LoadGroup2Rule.Enabled = false;
            this.Txt_LoadGroup2Rule.Location = new global::System.Drawing.Point(338, 252);
            this.Txt_LoadGroup2Rule.Name = "Txt_LoadGroup2Rule";
            this.Txt_LoadGroup2Rule.Size = new global::System.Drawing.Size(256, 20);
            this.Txt_LoadGroup2Rule.TabIndex = 56;
            // 
            // Txt_LoadGroup1Rule
            // 
            this.Txt_LoadGroup1Rule.Enabled = false;
            this.Txt_LoadGroup1Rule.Location = new global::System.Drawing.Point(338, 225);
            this.Txt_LoadGroup1Rule.Name = "Txt_LoadGroup1Rule";
            this.Txt_LoadGroup1Rule.Size = new global::System.Drawing.Size(256, 20);
            this.Txt_LoadGroup1Rule.TabIndex = 55;
            // 
            // CB_LoadGroupDefaultRule
            // 
            this.CB_LoadGroupDefaultRule.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_LoadGroupDefaultRule.Enabled = false;
            this.CB_LoadGroupDefaultRule.FormattingEnabled = true;
            this.CB_LoadGroupDefaultRule.Items.AddRange(new object[] {
            "Nothing",
            "Load Group 1",
            "Load Group 2",
            "Load Group 3",
            "Load Group 4"});
            this.CB_LoadGroupDefaultRule.Location = new global::System.Drawing.Point(163, 333);
            this.CB_LoadGroupDefaultRule.Name = "CB_LoadGroupDefaultRule";
            this.CB_LoadGroupDefaultRule.Size = new global::System.Drawing.Size(145, 21);
            this.CB_LoadGroupDefaultRule.TabIndex = 51;
            // 
            // Lbl_LoadGroupDefaultRule
            // 
            this.Lbl_LoadGroupDefaultRule.AutoSize = true;
            this.Lbl_LoadGroupDefaultRule.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroupDefaultRule.Location = new global::System.Drawing.Point(10, 335);
            this.Lbl_LoadGroupDefaultRule.Name = "Lbl_LoadGroupDefaultRule";
            this.Lbl_LoadGroupDefaultRule.Size = new global::System.Drawing.Size(152, 15);
            this.Lbl_LoadGroupDefaultRule.TabIndex = 49;
            this.Lbl_LoadGroupDefaultRule.Text = "Place all other load in ";
            // 
            // Lbl_LoadGroup4Rule
            // 
            this.Lbl_LoadGroup4Rule.AutoSize = true;
            this.Lbl_LoadGroup4Rule.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup4Rule.Location = new global::System.Drawing.Point(10, 308);
            this.Lbl_LoadGroup4Rule.Name = "Lbl_LoadGroup4Rule";
            this.Lbl_LoadGroup4Rule.Size = new global::System.Drawing.Size(322, 15);
            this.Lbl_LoadGroup4Rule.TabIndex = 48;
            this.Lbl_LoadGroup4Rule.Text = "Place load in Load Group 4 if Load Group Code =";
            // 
            // Lbl_LoadGroup3Rule
            // 
            this.Lbl_LoadGroup3Rule.AutoSize = true;
            this.Lbl_LoadGroup3Rule.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup3Rule.Location = new global::System.Drawing.Point(10, 281);
            this.Lbl_LoadGroup3Rule.Name = "Lbl_LoadGroup3Rule";
            this.Lbl_LoadGroup3Rule.Size = new global::System.Drawing.Size(322, 15);
            this.Lbl_LoadGroup3Rule.TabIndex = 47;
            this.Lbl_LoadGroup3Rule.Text = "Place load in Load Group 3 if Load Group Code =";
            // 
            // Lbl_LoadGroup2Rule
            // 
            this.Lbl_LoadGroup2Rule.AutoSize = true;
            this.Lbl_LoadGroup2Rule.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup2Rule.Location = new global::System.Drawing.Point(10, 254);
            this.Lbl_LoadGroup2Rule.Name = "Lbl_LoadGroup2Rule";
            this.Lbl_LoadGroup2Rule.Size = new global::System.Drawing.Size(322, 15);
            this.Lbl_LoadGroup2Rule.TabIndex = 46;
            this.Lbl_LoadGroup2Rule.Text = "Place load in Load Group 2 if Load Group Code =";
            // 
            // Txt_AssignLoadGroupDescription
            // 
            this.Txt_AssignLoadGroupDescription.BackColor = global::System.Drawing.SystemColors.Control;
            this.Txt_AssignLoadGroupDescription.BorderStyle = global::System.Windows.Forms.BorderStyle.FixedSingle;
            this.Txt_AssignLoadGroupDescription.Location = new global::System.Drawing.Point(6, 187);
            this.Txt_AssignLoadGroupDescription.Multiline = true;
            this.Txt_AssignLoadGroupDescription.Name = "Txt_AssignLoadGroupDescription";
            this.Txt_AssignLoadGroupDescription.Size = new global::System.Drawing.Size(588, 30);
            this.Txt_AssignLoadGroupDescription.TabIndex = 45;
            this.Txt_AssignLoadGroupDescription.Text = "Assign Consumers to Load Groups:";
            // 
            // Lbl_LoadGroup1Rule
            // 
            this.Lbl_LoadGroup1Rule.AutoSize = true;
            this.Lbl_LoadGroup1Rule.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup1Rule.Location = new global::System.Drawing.Point(10, 227);
            this.Lbl_LoadGroup1Rule.Name = "Lbl_LoadGroup1Rule";
            this.Lbl_LoadGroup1Rule.Size = new global::System.Drawing.Size(322, 15);
            this.Lbl_LoadGroup1Rule.TabIndex = 44;
            this.Lbl_LoadGroup1Rule.Text = "Place load in Load Group 1 if Load Group Code =";
            // 
            // Txt_LoadGroup4
            // 
            this.Txt_LoadGroup4.Enabled = false;
            this.Txt_LoadGroup4.Location = new global::System.Drawing.Point(273, 156);
            this.Txt_LoadGroup4.MaxLength = 19;
            this.Txt_LoadGroup4.Name = "Txt_LoadGroup4";
            this.Txt_LoadGroup4.Size = new global::System.Drawing.Size(128, 20);
            this.Txt_LoadGroup4.TabIndex = 39;
            // 
            // Txt_LoadGroup3
            // 
            this.Txt_LoadGroup3.Enabled = false;
            this.Txt_LoadGroup3.Location = new global::System.Drawing.Point(273, 132);
            this.Txt_LoadGroup3.MaxLength = 19;
            this.Txt_LoadGroup3.Name = "Txt_LoadGroup3";
            this.Txt_LoadGroup3.Size = new global::System.Drawing.Size(128, 20);
            this.Txt_LoadGroup3.TabIndex = 38;
            // 
            // Lbl_LoadGroup4
            // 
            this.Lbl_LoadGroup4.AutoSize = true;
            this.Lbl_LoadGroup4.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup4.Location = new global::System.Drawing.Point(173, 157);
            this.Lbl_LoadGroup4.Name = "Lbl_LoadGroup4";
            this.Lbl_LoadGroup4.Size = new global::System.Drawing.Size(98, 15);
            this.Lbl_LoadGroup4.TabIndex = 37;
            this.Lbl_LoadGroup4.Text = "Load Group 4:";
            // 
            // Lbl_LoadGroup3
            // 
            this.Lbl_LoadGroup3.AutoSize = true;
            this.Lbl_LoadGroup3.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup3.Location = new global::System.Drawing.Point(173, 133);
            this.Lbl_LoadGroup3.Name = "Lbl_LoadGroup3";
            this.Lbl_LoadGroup3.Size = new global::System.Drawing.Size(98, 15);
            this.Lbl_LoadGroup3.TabIndex = 36;
            this.Lbl_LoadGroup3.Text = "Load Group 3:";
            // 
            // Txt_LoadGroup2
            // 
            this.Txt_LoadGroup2.Enabled = false;
            this.Txt_LoadGroup2.Location = new global::System.Drawing.Point(272, 108);
            this.Txt_LoadGroup2.MaxLength = 19;
            this.Txt_LoadGroup2.Name = "Txt_LoadGroup2";
            this.Txt_LoadGroup2.Size = new global::System.Drawing.Size(128, 20);
            this.Txt_LoadGroup2.TabIndex = 35;
            // 
            // Txt_LoadGroup1
            // 
            this.Txt_LoadGroup1.Enabled = false;
            this.Txt_LoadGroup1.Location = new global::System.Drawing.Point(272, 84);
            this.Txt_LoadGroup1.MaxLength = 19;
            this.Txt_LoadGroup1.Name = "Txt_LoadGroup1";
            this.Txt_LoadGroup1.Size = new global::System.Drawing.Size(128, 20);
            this.Txt_LoadGroup1.TabIndex = 34;
            // 
            // Lbl_LoadGroup2
            // 
            this.Lbl_LoadGroup2.AutoSize = true;
            this.Lbl_LoadGroup2.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup2.Location = new global::System.Drawing.Point(172, 109);
            this.Lbl_LoadGroup2.Name = "Lbl_LoadGroup2";
            this.Lbl_LoadGroup2.Size = new global::System.Drawing.Size(98, 15);
            this.Lbl_LoadGroup2.TabIndex = 33;
            this.Lbl_LoadGroup2.Text = "Load Group 2:";
            // 
            // Lbl_LoadGroup1
            // 
            this.Lbl_LoadGroup1.AutoSize = true;
            this.Lbl_LoadGroup1.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroup1.Location = new global::System.Drawing.Point(172, 85);
            this.Lbl_LoadGroup1.Name = "Lbl_LoadGroup1";
            this.Lbl_LoadGroup1.Size = new global::System.Drawing.Size(98, 15);
            this.Lbl_LoadGroup1.TabIndex = 32;
            this.Lbl_LoadGroup1.Text = "Load Group 1:";
            // 
            // Txt_DefineLoadGroupDescription
            // 
            this.Txt_DefineLoadGroupDescription.BackColor = global::System.Drawing.SystemColors.Control;
            this.Txt_DefineLoadGroupDescription.BorderStyle = global::System.Windows.Forms.BorderStyle.FixedSingle;
            this.Txt_DefineLoadGroupDescription.Location = new global::System.Drawing.Point(6, 19);
            this.Txt_DefineLoadGroupDescription.Multiline = true;
            this.Txt_DefineLoadGroupDescription.Name = "Txt_DefineLoadGroupDescription";
            this.Txt_DefineLoadGroupDescription.Size = new global::System.Drawing.Size(588, 30);
            this.Txt_DefineLoadGroupDescription.TabIndex = 28;
            this.Txt_DefineLoadGroupDescription.Text = "Define Load Groups:";
            // 
            // CB_LoadGroupCount
            // 
            this.CB_LoadGroupCount.DropDownStyle = global::System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_LoadGroupCount.FormattingEnabled = true;
            this.CB_LoadGroupCount.Items.AddRange(new object[] {
            "0",
            "1",
            "2",
            "3",
            "4"});
            this.CB_LoadGroupCount.Location = new global::System.Drawing.Point(333, 57);
            this.CB_LoadGroupCount.Name = "CB_LoadGroupCount";
            this.CB_LoadGroupCount.Size = new global::System.Drawing.Size(67, 21);
            this.CB_LoadGroupCount.TabIndex = 5;
            this.CB_LoadGroupCount.SelectedValueChanged += new global::System.EventHandler(this.CB_LoadGroupCount_SelectedValueChanged);
            // 
            // Lbl_LoadGroupCount
            // 
            this.Lbl_LoadGroupCount.AutoSize = true;
            this.Lbl_LoadGroupCount.Font = new global::System.Drawing.Font("Microsoft Sans Serif", 9.75F, global::System.Drawing.FontStyle.Bold, global::System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.Lbl_LoadGroupCount.Location = new global::System.Drawing.Point(156, 62);
            this.Lbl_LoadGroupCount.Name = "Lbl_LoadGroupCount";
            this.Lbl_LoadGroupCount.Size = new global::System.Drawing.Size(176, 16);
            this.Lbl_LoadGroupCount.TabIndex = 7;
            this.Lbl_LoadGroupCount.Text = "Number of Load Groups:";
            // 
            // Btn_Back
            // 
            this.Btn_Back.Location = new global::System.Drawing.Point(295, 698);
            this.Btn_Back.Name = "Btn_Back";
            this.Btn_Back.Size = new global::System.Drawing.Size(75, 23);
            this.Btn_Back.TabIndex = 31;
            this.Btn_Back.Text = "< Back";
            this.Btn_Back.UseVisualStyleBackColor = true;
            this.Btn_Back.Click += new global::System.EventHandler(this.Btn_Back_Click);
            // 
            // Btn_Next
            // 
            this.Btn_Next.Location = new global::System.Drawing.Point(372, 698);
            this.Btn_Next.Name = "Btn_Next";
            this.Btn_Next.Size = new global::System.Drawing.Size(75, 23);
            this.Btn_Next.TabIndex = 32;
            this.Btn_Next.Text = "Next >";
            this.Btn_Next.UseVisualStyleBackColor = true;
            this.Btn_Next.Click += new global::System.EventHandler(this.Btn_Next_Click);
            // 
            // Btn_Cancel
            // 
            this.Btn_Cancel.Enabled = false;
            this.Btn_Cancel.Location = new global::System.Drawing.Point(456, 698);
            this.Btn_Cancel.Name = "Btn_Cancel";
            this.Btn_Cancel.Size = new global::System.Drawing.Size(75, 23);
            this.Btn_Cancel.TabIndex = 33;
            this.Btn_Cancel.Text = "Cancel";
            this.Btn_Cancel.UseVisualStyleBackColor = true;
            // 
            // Btn_Help
            // 
            this.Btn_Help.Enabled = false;
            this.Btn_Help.Location = new global::System.Drawing.Point(540, 698);
            this.Btn_Help.Name = "Btn_Help";
            this.Btn_Help.Size = new global::System.Drawing.Size(75, 23);
            this.Btn_Help.TabIndex = 34;
            this.Btn_Help.Text = "Help";
            this.Btn_Help.UseVisualStyleBackColor = true;
            // 
            // Btn_SaveSetup
            // 
            this.Btn_SaveSetup.Location = new global::System.Drawing.Point(412, 48);
            this.Btn_SaveSetup.Name = "Btn_SaveSetup";
            this.Btn_SaveSetup.Size = new global::System.Drawing.Size(90, 23);
            this.Btn_SaveSetup.TabIndex = 35;
            this.Btn_SaveSetup.Text = "Save Setup";
            this.Btn_SaveSetup.UseVisualStyleBackColor = true;
            this.Btn_SaveSetup.Click += new global::System.EventHandler(this.Btn_SaveSetup_Click);
            // 
            // Btn_SaveSetupAs
            // 
            this.Btn_SaveSetupAs.Location = new global::System.Drawing.Point(306, 48);
            this.Btn_SaveSetupAs.Name = "Btn_SaveSetupAs";
            this.Btn_SaveSetupAs.Size = new global::System.Drawing.Size(100, 23);
            this.Btn_SaveSetupAs.TabIndex = 36;
            this.Btn_SaveSetupAs.Text = "Save Setup As...";
            this.Btn_SaveSetupAs.UseVisualStyleBackColor = true;
            this.Btn_SaveSetupAs.Click += new global::System.EventHandler(this.Btn_SaveSetupAs_Click);
            // 
            // Btn_ResetSetup
            // 
            this.Btn_ResetSetup.Location = new global::System.Drawing.Point(15, 698);
            this.Btn_ResetSetup.Name = "Btn_ResetSetup";
            this.Btn_ResetSetup.Size = new global::System.Drawing.Size(90, 23);
            this.Btn_ResetSetup.TabIndex = 37;
            this.Btn_ResetSetup.Text = "Reset Form";
            this.Btn_ResetSetup.UseVisualStyleBackColor = true;
            this.Btn_ResetSetup.Click += new global::System.EventHandler(this.Btn_ResetSetup_Click);
            // 
            // Btn_DeleteSetup
            // 
            this.Btn_DeleteSetup.Location = new global::System.Drawing.Point(210, 48);
            this.Btn_DeleteSetup.Name = "Btn_DeleteSetup";
            this.Btn_DeleteSetup.Size = new global::System.Drawing.Size(90, 23);
            this.Btn_DeleteSetup.TabIndex = 38;
            this.Btn_DeleteSetup.Text = "Delete Setup";
            this.Btn_DeleteSetup.UseVisualStyleBackColor = true;
            this.Btn_DeleteSetup.Click += new global::System.EventHandler(this.Btn_DeleteSetup_Click);
            // 
            // DataSetCreateSLD1
            // 
            this.DataSetCreateSLD1.DataSetName = "DataSetCreateSLD";
            this.DataSetCreateSLD1.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            // 
            // OpenFileDialogSetupPath
            // 
            this.OpenFileDialogSetupPath.FileName = "OpenFileDialog1";
            // 
            // DataSetCreateSLDMain1
            // 
            this.DataSetCreateSLDMain1.DataSetName = "DataSetCreateSLDMain";
            this.DataSetCreateSLDMain1.SchemaSerializationMode = global::System.Data.SchemaSerializationMode.IncludeSchema;
            // 
            // DT_PreSLDBindingSource
            // 
            this.DT_PreSLDBindingSource.DataMember = "DT_PreSLD";
            this.DT_PreSLDBindingSource.DataSource = this.DataSetCreateSLDMain1;
            // 
            // DT_PreSLDDataGridView
            // 
            this.DT_PreSLDDataGridView.AutoGenerateColumns = false;
            this.DT_PreSLDDataGridView.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] {
            this.DataGridViewTextBoxColumn1,
            this.DataGridViewTextBoxColumn2,
            this.DataGridViewTextBoxColumn3,
            this.DataGridViewTextBoxColumn4,
            this.DataGridViewTextBoxColumn5,
            this.DataGridViewTextBoxColumn6,
            this.DataGridViewTextBoxColumn7,
            this.DataGridViewTextBoxColumn8,
            this.DataGridViewTextBoxColumn9,
            this.DataGridViewTextBoxColumn10,
            this.DataGridViewTextBoxColumn11});
            this.DT_PreSLDDataGridView.DataSource = this.DT_PreSLDBindingSource;
            this.DT_PreSLDDataGridView.Location = new global::System.Drawing.Point(649, 16);
            this.DT_PreSLDDataGridView.Name = "DT_PreSLDDataGridView";
            this.DT_PreSLDDataGridView.Size = new global::System.Drawing.Size(641, 220);
            this.DT_PreSLDDataGridView.TabIndex = 38;
            // 
            // DataGridViewTextBoxColumn1
            // 
            this.DataGridViewTextBoxColumn1.DataPropertyName = "Section";
            this.DataGridViewTextBoxColumn1.HeaderText = "Section";
            this.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1";
            // 
            // DataGridViewTextBoxColumn2
            // 
            this.DataGridViewTextBoxColumn2.DataPropertyName = "GroupNum";
            this.DataGridViewTextBoxColumn2.HeaderText = "GroupNum";
            this.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2";
            // 
            // DataGridViewTextBoxColumn3
            // 
            this.DataGridViewTextBoxColumn3.DataPropertyName = "Phase";
            this.DataGridViewTextBoxColumn3.HeaderText = "Phase";
            this.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3";
            // 
            // DataGridViewTextBoxColumn4
            // 
            this.DataGridViewTextBoxColumn4.DataPropertyName = "kWh";
            this.DataGridViewTextBoxColumn4.HeaderText = "kWh";
            this.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4";
            // 
            // DataGridViewTextBoxColumn5
            // 
            this.DataGridViewTextBoxColumn5.DataPropertyName = "kW";
            this.DataGridViewTextBoxColumn5.HeaderText = "kW";
            this.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5";
            // 
            // DataGridViewTextBoxColumn6
            // 
            this.DataGridViewTextBoxColumn6.DataPropertyName = "kVA";
            this.DataGridViewTextBoxColumn6.HeaderText = "kVA";
            this.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6";
            // 
            // DataGridViewTextBoxColumn7
            // 
            this.DataGridViewTextBoxColumn7.DataPropertyName = "ConCount";
            this.DataGridViewTextBoxColumn7.HeaderText = "ConCount";
            this.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7";
            // 
            // DataGridViewTextBoxColumn8
            // 
            this.DataGridViewTextBoxColumn8.DataPropertyName = "kVAR";
            this.DataGridViewTextBoxColumn8.HeaderText = "kVAR";
            this.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8";
            // 
            // DataGridViewTextBoxColumn9
            // 
            this.DataGridViewTextBoxColumn9.DataPropertyName = "hP";
            this.DataGridViewTextBoxColumn9.HeaderText = "hP";
            this.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9";
            // 
            // DataGridViewTextBoxColumn10
            // 
            this.DataGridViewTextBoxColumn10.DataPropertyName = "MeterNum";
            this.DataGridViewTextBoxColumn10.HeaderText = "MeterNum";
            this.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10";
            // 
            // DataGridViewTextBoxColumn11
            // 
            this.DataGridViewTextBoxColumn11.DataPropertyName = "ConActive";
            this.DataGridViewTextBoxColumn11.HeaderText = "ConActive";
            this.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11";
            // 
            // DT_SLDBindingSource
            // 
            this.DT_SLDBindingSource.DataMember = "DT_SLD";
            this.DT_SLDBindingSource.DataSource = this.DataSetCreateSLDMain1;
            // 
            // DT_SLDDataGridView
            // 
            this.DT_SLDDataGridView.AutoGenerateColumns = false;
            this.DT_SLDDataGridView.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] {
            this.DataGridViewTextBoxColumn12,
            this.DataGridViewTextBoxColumn13,
            this.DataGridViewTextBoxColumn14,
            this.DataGridViewTextBoxColumn15,
            this.DataGridViewTextBoxColumn16,
            this.DataGridViewTextBoxColumn17,
            this.DataGridViewTextBoxColumn18,
            this.DataGridViewTextBoxColumn19,
            this.DataGridViewTextBoxColumn20,
            this.DataGridViewTextBoxColumn21,
            this.DataGridViewTextBoxColumn22,
            this.DataGridViewTextBoxColumn23,
            this.DataGridViewTextBoxColumn24,
            this.DataGridViewTextBoxColumn25,
            this.DataGridViewTextBoxColumn26,
            this.DataGridViewTextBoxColumn27,
            this.DataGridViewTextBoxColumn28,
            this.DataGridViewTextBoxColumn29,
            this.DataGridViewTextBoxColumn30,
            this.DataGridViewTextBoxColumn31,
            this.DataGridViewTextBoxColumn32,
            this.DataGridViewTextBoxColumn33});
            this.DT_SLDDataGridView.DataSource = this.DT_SLDBindingSource;
            this.DT_SLDDataGridView.Location = new global::System.Drawing.Point(649, 259);
            this.DT_SLDDataGridView.Name = "DT_SLDDataGridView";
            this.DT_SLDDataGridView.Size = new global::System.Drawing.Size(641, 220);
            this.DT_SLDDataGridView.TabIndex = 38;
            // 
            // DataGridViewTextBoxColumn12
            // 
            this.DataGridViewTextBoxColumn12.DataPropertyName = "Section";
            this.DataGridViewTextBoxColumn12.HeaderText = "Section";
            this.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12";
            // 
            // DataGridViewTextBoxColumn13
            // 
            this.DataGridViewTextBoxColumn13.DataPropertyName = "LdGrpNum";
            this.DataGridViewTextBoxColumn13.HeaderText = "LdGrpNum";
            this.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13";
            // 
            // DataGridViewTextBoxColumn14
            // 
            this.DataGridViewTextBoxColumn14.DataPropertyName = "A_kWh";
            this.DataGridViewTextBoxColumn14.HeaderText = "A_kWh";
            this.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14";
            // 
            // DataGridViewTextBoxColumn15
            // 
            this.DataGridViewTextBoxColumn15.DataPropertyName = "B_kWh";
            this.DataGridViewTextBoxColumn15.HeaderText = "B_kWh";
            this.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15";
            // 
            // DataGridViewTextBoxColumn16
            // 
            this.DataGridViewTextBoxColumn16.DataPropertyName = "C_kWh";
            this.DataGridViewTextBoxColumn16.HeaderText = "C_kWh";
            this.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16";
            // 
            // DataGridViewTextBoxColumn17
            // 
            this.DataGridViewTextBoxColumn17.DataPropertyName = "A_kW";
            this.DataGridViewTextBoxColumn17.HeaderText = "A_kW";
            this.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17";
            // 
            // DataGridViewTextBoxColumn18
            // 
            this.DataGridViewTextBoxColumn18.DataPropertyName = "B_kW";
            this.DataGridViewTextBoxColumn18.HeaderText = "B_kW";
            this.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18";
            // 
            // DataGridViewTextBoxColumn19
            // 
            this.DataGridViewTextBoxColumn19.DataPropertyName = "C_kW";
            this.DataGridViewTextBoxColumn19.HeaderText = "C_kW";
            this.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19";
            // 
            // DataGridViewTextBoxColumn20
            // 
            this.DataGridViewTextBoxColumn20.DataPropertyName = "A_kVA";
            this.DataGridViewTextBoxColumn20.HeaderText = "A_kVA";
            this.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20";
            // 
            // DataGridViewTextBoxColumn21
            // 
            this.DataGridViewTextBoxColumn21.DataPropertyName = "B_kVA";
            this.DataGridViewTextBoxColumn21.HeaderText = "B_kVA";
            this.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21";
            // 
            // DataGridViewTextBoxColumn22
            // 
            this.DataGridViewTextBoxColumn22.DataPropertyName = "C_kVA";
            this.DataGridViewTextBoxColumn22.HeaderText = "C_kVA";
            this.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22";
            // 
            // DataGridViewTextBoxColumn23
            // 
            this.DataGridViewTextBoxColumn23.DataPropertyName = "A_Con";
            this.DataGridViewTextBoxColumn23.HeaderText = "A_Con";
            this.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23";
            // 
            // DataGridViewTextBoxColumn24
            // 
            this.DataGridViewTextBoxColumn24.DataPropertyName = "B_Con";
            this.DataGridViewTextBoxColumn24.HeaderText = "B_Con";
            this.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24";
            // 
            // DataGridViewTextBoxColumn25
            // 
            this.DataGridViewTextBoxColumn25.DataPropertyName = "C_Con";
            this.DataGridViewTextBoxColumn25.HeaderText = "C_Con";
            this.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25";
            // 
            // DataGridViewTextBoxColumn26
            // 
            this.DataGridViewTextBoxColumn26.DataPropertyName = "A_kVAR";
            this.DataGridViewTextBoxColumn26.HeaderText = "A_kVAR";
            this.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26";
            // 
            // DataGridViewTextBoxColumn27
            // 
            this.DataGridViewTextBoxColumn27.DataPropertyName = "B_kVAR";
            this.DataGridViewTextBoxColumn27.HeaderText = "B_kVAR";
            this.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27";
            // 
            // DataGridViewTextBoxColumn28
            // 
            this.DataGridViewTextBoxColumn28.DataPropertyName = "C_kVAR";
            this.DataGridViewTextBoxColumn28.HeaderText = "C_kVAR";
            this.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28";
            // 
            // DataGridViewTextBoxColumn29
            // 
            this.DataGridViewTextBoxColumn29.DataPropertyName = "A_hP";
            this.DataGridViewTextBoxColumn29.HeaderText = "A_hP";
            this.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29";
            // 
            // DataGridViewTextBoxColumn30
            // 
            this.DataGridViewTextBoxColumn30.DataPropertyName = "B_hP";
            this.DataGridViewTextBoxColumn30.HeaderText = "B_hP";
            this.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30";
            // 
            // DataGridViewTextBoxColumn31
            // 
            this.DataGridViewTextBoxColumn31.DataPropertyName = "C_hP";
            this.DataGridViewTextBoxColumn31.HeaderText = "C_hP";
            this.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31";
            // 
            // DataGridViewTextBoxColumn32
            // 
            this.DataGridViewTextBoxColumn32.DataPropertyName = "MeterNum";
            this.DataGridViewTextBoxColumn32.HeaderText = "MeterNum";
            this.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32";
            // 
            // DataGridViewTextBoxColumn33
            // 
            this.DataGridViewTextBoxColumn33.DataPropertyName = "ConActive";
            this.DataGridViewTextBoxColumn33.HeaderText = "ConActive";
            this.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33";
            // 
            // DT_UniqueBindingSource
            // 
            this.DT_UniqueBindingSource.DataMember = "DT_Unique";
            this.DT_UniqueBindingSource.DataSource = this.DataSetCreateSLDMain1;
            // 
            // DT_UniqueDataGridView
            // 
            this.DT_UniqueDataGridView.AutoGenerateColumns = false;
            this.DT_UniqueDataGridView.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] {
            this.DataGridViewTextBoxColumn34});
            this.DT_UniqueDataGridView.DataSource = this.DT_UniqueBindingSource;
            this.DT_UniqueDataGridView.Location = new global::System.Drawing.Point(659, 512);
            this.DT_UniqueDataGridView.Name = "DT_UniqueDataGridView";
            this.DT_UniqueDataGridView.Size = new global::System.Drawing.Size(172, 220);
            this.DT_UniqueDataGridView.TabIndex = 38;
            // 
            // DataGridViewTextBoxColumn34
            // 
            this.DataGridViewTextBoxColumn34.DataPropertyName = "Section";
            this.DataGridViewTextBoxColumn34.HeaderText = "Section";
            this.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34";
            // 
            // DT_InactiveSLDBindingSource
            // 
            this.DT_InactiveSLDBindingSource.DataMember = "DT_InactiveSLD";
            this.DT_InactiveSLDBindingSource.DataSource = this.DataSetCreateSLDMain1;
            // 
            // DT_InactiveSLDDataGridView
            // 
            this.DT_InactiveSLDDataGridView.AutoGenerateColumns = false;
            this.DT_InactiveSLDDataGridView.Columns.AddRange(new global::System.Windows.Forms.DataGridViewColumn[] {
            this.DataGridViewTextBoxColumn35,
            this.DataGridViewTextBoxColumn36,
            this.DataGridViewTextBoxColumn37,
            this.DataGridViewTextBoxColumn38,
            this.DataGridViewTextBoxColumn39,
            this.DataGridViewTextBoxColumn40,
            this.DataGridViewTextBoxColumn41,
            this.DataGridViewTextBoxColumn42,
            this.DataGridViewTextBoxColumn43,
            this.DataGridViewTextBoxColumn44,
            this.DataGridViewTextBoxColumn45});
            this.DT_InactiveSLDDataGridView.DataSource = this.DT_InactiveSLDBindingSource;
            this.DT_InactiveSLDDataGridView.Location = new global::System.Drawing.Point(874, 512);
            this.DT_InactiveSLDDataGridView.Name = "DT_InactiveSLDDataGridView";
            this.DT_InactiveSLDDataGridView.Size = new global::System.Drawing.Size(416, 220);
            this.DT_InactiveSLDDataGridView.TabIndex = 38;
            // 
            // DataGridViewTextBoxColumn35
            // 
            this.DataGridViewTextBoxColumn35.DataPropertyName = "Section";
            this.DataGridViewTextBoxColumn35.HeaderText = "Section";
            this.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35";
            // 
            // DataGridViewTextBoxColumn36
            // 
            this.DataGridViewTextBoxColumn36.DataPropertyName = "GroupNum";
            this.DataGridViewTextBoxColumn36.HeaderText = "GroupNum";
            this.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36";
            // 
            // DataGridViewTextBoxColumn37
            // 
            this.DataGridViewTextBoxColumn37.DataPropertyName = "Phase";
            this.DataGridViewTextBoxColumn37.HeaderText = "Phase";
            this.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37";
            // 
            // DataGridViewTextBoxColumn38
            // 
            this.DataGridViewTextBoxColumn38.DataPropertyName = "kWh";
            this.DataGridViewTextBoxColumn38.HeaderText = "kWh";
            this.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38";
            // 
            // DataGridViewTextBoxColumn39
            // 
            this.DataGridViewTextBoxColumn39.DataPropertyName = "kW";
            this.DataGridViewTextBoxColumn39.HeaderText = "kW";
            this.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39";
            // 
            // DataGridViewTextBoxColumn40
            // 
            this.DataGridViewTextBoxColumn40.DataPropertyName = "kVA";
            this.DataGridViewTextBoxColumn40.HeaderText = "kVA";
            this.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40";
            // 
            // DataGridViewTextBoxColumn41
            // 
            this.DataGridViewTextBoxColumn41.DataPropertyName = "ConCount";
            this.DataGridViewTextBoxColumn41.HeaderText = "ConCount";
            this.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41";
            // 
            // DataGridViewTextBoxColumn42
            // 
            this.DataGridViewTextBoxColumn42.DataPropertyName = "kVAR";
            this.DataGridViewTextBoxColumn42.HeaderText = "kVAR";
            this.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42";
            // 
            // DataGridViewTextBoxColumn43
            // 
            this.DataGridViewTextBoxColumn43.DataPropertyName = "hP";
            this.DataGridViewTextBoxColumn43.HeaderText = "hP";
            this.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43";
            // 
            // DataGridViewTextBoxColumn44
            // 
            this.DataGridViewTextBoxColumn44.DataPropertyName = "MeterNum";
            this.DataGridViewTextBoxColumn44.HeaderText = "MeterNum";
            this.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44";
            // 
            // DataGridViewTextBoxColumn45
            // 
            this.DataGridViewTextBoxColumn45.DataPropertyName = "ConActive";
            this.DataGridViewTextBoxColumn45.HeaderText = "ConActive";
            this.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45";
            // 
            // Frm_CreateSLD
            // 
            this.AutoScaleDimensions = new global::System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = global::System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new global::System.Drawing.Size(631, 731);
            this.Controls.Add(this.DT_InactiveSLDDataGridView);
            this.Controls.Add(this.DT_UniqueDataGridView);
            this.Controls.Add(this.DT_SLDDataGridView);
            this.Controls.Add(this.DT_PreSLDDataGridView);
            this.Controls.Add(this.Btn_DeleteSetup);
            this.Controls.Add(this.Btn_ResetSetup);
            this.Controls.Add(this.Btn_SaveSetupAs);
            this.Controls.Add(this.Btn_SaveSetup);
            this.Controls.Add(this.Btn_Help);
            this.Controls.Add(this.Btn_Cancel);
            this.Controls.Add(this.Btn_Next);
            this.Controls.Add(this.Btn_Back);
            this.Controls.Add(this.Btn_ImportSetup);
            this.Controls.Add(this.Lbl_SetupFile);
            this.Controls.Add(this.Txt_SetupFile);
            this.Controls.Add(this.GB_MapFields);
            this.Controls.Add(this.GB_LoadGroups);
            this.Name = "Frm_CreateSLD";
            this.Text = "Frm_CreateSLD";
            this.Load += new global::System.EventHandler(this.Frm_CreateSLD_Load);
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLDTemp1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource2).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource3).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource4).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource5).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource6).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource7).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource8).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource9).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource10).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.BindingSource11).EndInit();
            this.GB_MapFields.ResumeLayout(false);
            this.GB_MapFields.PerformLayout();
            this.GB_LoadGroups.ResumeLayout(false);
            this.GB_LoadGroups.PerformLayout();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLD1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DataSetCreateSLDMain1).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_PreSLDBindingSource).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_PreSLDDataGridView).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_SLDBindingSource).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_SLDDataGridView).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_UniqueBindingSource).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_UniqueDataGridView).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_InactiveSLDBindingSource).EndInit();
            ((global::System.ComponentModel.ISupportInitialize)this.DT_InactiveSLDDataGridView).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        /// <summary>
        /// This box is read-only, so the setup path can only be set from code, not typed in.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_SetupFile { get; set; }
        /// <summary>
        /// AutoSize is on, so the label sizes itself to its bold 9.75 point text, and the Size
        /// written in the designer is only a starting value.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_SetupFile { get; set; }
        /// <summary>
        /// Added straight to the form rather than to a group box, and placed at y 48 above both
        /// pages, so it stays visible whichever page is in front; Save Setup, Save Setup As and
        /// Delete Setup are laid out the same way.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_ImportSetup { get; set; }
        /// <summary>
        /// This combo box has no DataSource, unlike the field combos. It raises both
        /// SelectedValueChanged and TextChanged, so a handler that reloads fields may run twice for
        /// one pick.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_MapLayer { get; set; }
        /// <summary>
        /// Lives inside GB_MapFields, so its location (11,74) is measured from the group box's
        /// corner, not from the form's.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_MapLayer { get; set; }
        /// <summary>
        /// Every field combo box below starts disabled and lists the same Tbl_FieldNames table of
        /// DataSetCreateSLDTemp1. Each one reads that table through its own BindingSource, so each
        /// keeps its own current row. If two combos shared one BindingSource, choosing a field in
        /// one would move the selection in the other as well.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_SectionName { get; set; }
        /// <summary>
        /// This is the BindingSource for CB_SectionName. Do not point another combo box at it,
        /// because that combo would then follow this selection.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource1 { get; set; }
        /// <summary>
        /// This DataSet holds the field names of the chosen layer. It is the shared source behind
        /// BindingSource1 through BindingSource11, so clearing or refilling Tbl_FieldNames changes
        /// all eleven combo boxes at once.
        /// </summary>
        internal DataSetCreateSLDTemp DataSetCreateSLDTemp1 { get; set; }
        /// <summary>
        /// The leading "**" or "*" in these label texts, and the dotted padding, are plain text;
        /// nothing in this method reads them.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_SectionName { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_GroupCode { get; set; }
        /// <summary>
        /// With DisplayMember "FieldNames" and no ValueMember set, read the chosen field name from
        /// Text or from the FieldNames column of the selected row, not from SelectedValue.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_GroupCode { get; set; }
        /// <summary>
        /// Only CB_GroupCode uses this source, which keeps its selection apart from the other ten
        /// field combos.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource2 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_Phase { get; set; }
        /// <summary>
        /// Section Name, Load Group Code and Phase are 370 wide and end at x 579, because no
        /// fixed-value box sits beside them.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_Phase { get; set; }
        /// <summary>
        /// Only CB_Phase uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource3 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_kWh { get; set; }
        /// <summary>
        /// This combo and the ones below it are 326 wide, so they end at x 535, just left of the
        /// fixed-value boxes at x 541.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_kWh { get; set; }
        /// <summary>
        /// Only CB_kWh uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource4 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_kW { get; set; }
        /// <summary>
        /// Sits at y 246, beside TextBox3 at y 247.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_kW { get; set; }
        /// <summary>
        /// Only CB_kW uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource5 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_kVA { get; set; }
        /// <summary>
        /// Sits at y 273, beside TextBox4 at y 274.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_kVA { get; set; }
        /// <summary>
        /// Only CB_kVA uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource6 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_Consumer { get; set; }
        /// <summary>
        /// Sits at y 300, beside TextBox5 at y 301.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_ConCount { get; set; }
        /// <summary>
        /// Only CB_ConCount uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource7 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_kVAR { get; set; }
        /// <summary>
        /// Sits at y 327, beside TextBox6 at y 328.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_kVAR { get; set; }
        /// <summary>
        /// Only CB_kVAR uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource8 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_hP { get; set; }
        /// <summary>
        /// Sits at y 354, beside TextBox7 at y 355.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_hP { get; set; }
        /// <summary>
        /// Only CB_hP uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource9 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_MeterNum { get; set; }
        /// <summary>
        /// Sits at y 381, beside TextBox8 at y 382.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_MeterNum { get; set; }
        /// <summary>
        /// Only CB_MeterNum uses this source.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource10 { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_ConActive { get; set; }
        /// <summary>
        /// Sits at y 408, beside TextBox9, which is also at y 408.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_ConActive { get; set; }
        /// <summary>
        /// Only CB_ConActive uses this source; it is the last of the eleven sources on
        /// Tbl_FieldNames.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource BindingSource11 { get; set; }
        /// <summary>
        /// Read-only with a control-coloured background, so it looks like a label; its text comes
        /// from the form's resource file under the key "Txt_FieldDataDescription.Text", not from
        /// this method.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_FieldDataDescription { get; set; }
        /// <summary>
        /// GB_MapFields and GB_LoadGroups have the same location and size (15,77, 600 by 598) and
        /// lie on top of each other as wizard pages. Whichever is in front covers the other, so
        /// moving or resizing only one of them makes both pages show at once.
        /// </summary>
        internal virtual global::System.Windows.Forms.GroupBox GB_MapFields { get; set; }
        /// <summary>
        /// TextBox2 to TextBox9 are read-only boxes at x 541, to the right of the kWh through
        /// Consumer Active combos. Their fixed texts are "0", "1" and "\"\"". They are matched to
        /// those rows only by their Y positions, so move them together with the combos.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox9 { get; set; }
        /// <summary>
        /// Fixed text "\"\"" beside the Meter Number combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox8 { get; set; }
        /// <summary>
        /// Fixed text "0" beside the Horse Power combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox7 { get; set; }
        /// <summary>
        /// Fixed text "0" beside the kVAR combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox6 { get; set; }
        /// <summary>
        /// Fixed text "1" beside the Consumer Count combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox5 { get; set; }
        /// <summary>
        /// Fixed text "0" beside the Transformer kVA combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox4 { get; set; }
        /// <summary>
        /// Fixed text "0" beside the kW combo, set one pixel further right (x 542) than the others.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox3 { get; set; }
        /// <summary>
        /// Fixed text "0" beside the kWh combo.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox2 { get; set; }
        /// <summary>
        /// Sits at x 257, just right of Chk_ConActiveCustom, which spans x 78 to 256; its Click
        /// goes to Btn_ConActiveHelp_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_ConActiveHelp { get; set; }
        /// <summary>
        /// Starts disabled here; Chk_ConActiveCustom_CheckedChanged is the handler wired to the
        /// check box above it.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_ConActiveCustomNo { get; set; }
        /// <summary>
        /// Starts disabled like the No box, and sits 26 pixels above it.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_ConActiveCustomYes { get; set; }
        /// <summary>
        /// The label text states that the listed values stand for 0.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_ConActiveCustomNo { get; set; }
        /// <summary>
        /// The label text states that the listed values stand for 1.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_ConActiveCustomYes { get; set; }
        /// <summary>
        /// When checked, active status is read with the user's own yes and no words in the two
        /// boxes below, not with default values.
        /// </summary>
        internal virtual global::System.Windows.Forms.CheckBox Chk_ConActiveCustom { get; set; }
        /// <summary>
        /// Starts disabled and sits at y 139, just under CB_SectionName; its check box's
        /// CheckedChanged goes to Chk_SectionNamePrefix_CheckedChanged.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_SectionNamePrefix { get; set; }
        /// <summary>
        /// When checked, the text in Txt_SectionNamePrefix is put in front of each section name.
        /// </summary>
        internal virtual global::System.Windows.Forms.CheckBox Chk_SectionNamePrefix { get; set; }
        /// <summary>
        /// This group is the second page and shares its bounds with GB_MapFields.
        /// </summary>
        internal virtual global::System.Windows.Forms.GroupBox GB_LoadGroups { get; set; }
        /// <summary>
        /// This label and PB_CreateSLD start hidden and only show when code sets Visible.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_PBCreateSLD { get; set; }
        /// <summary>
        /// Belongs to GB_LoadGroups, so it shows only while that page is in front; its Click goes
        /// to Btn_ExportSLD_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_ExportSLD { get; set; }
        /// <summary>
        /// Shows how far the build has got, since going through every consumer of a large layer can
        /// take a while.
        /// </summary>
        internal virtual global::System.Windows.Forms.ProgressBar PB_CreateSLD { get; set; }
        /// <summary>
        /// TextBox1 starts hidden and is not read-only.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox TextBox1 { get; set; }
        /// <summary>
        /// Starts disabled; it lines up with Lbl_LoadGroup4Rule at y 306, while the label sits at y
        /// 308.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup4Rule { get; set; }
        /// <summary>
        /// Starts disabled; it lines up with Lbl_LoadGroup3Rule at y 279.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup3Rule { get; set; }
        /// <summary>
        /// Starts disabled; it lines up with Lbl_LoadGroup2Rule at y 252.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup2Rule { get; set; }
        /// <summary>
        /// Starts disabled; it lines up with Lbl_LoadGroup1Rule at y 225, directly under
        /// Txt_AssignLoadGroupDescription.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup1Rule { get; set; }
        /// <summary>
        /// Item 0 is "Nothing" and item n is "Load Group n" for n from 1 to 4, so SelectedIndex
        /// equals the group number. Adding or reordering items breaks that mapping.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_LoadGroupDefaultRule { get; set; }
        /// <summary>
        /// The text ends with a space so that it runs into the combo box placed to its right at x
        /// 163.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroupDefaultRule { get; set; }
        /// <summary>
        /// The four rule labels are 322 wide starting at x 10, so each ends at x 332, just before
        /// its rule box at x 338.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup4Rule { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup3Rule { get; set; }
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup2Rule { get; set; }
        /// <summary>
        /// Unlike Txt_FieldDataDescription this box is not read-only, so the user can edit its text
        /// even though it looks like a label.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_AssignLoadGroupDescription { get; set; }
        /// <summary>
        /// Bold 9 point, like the other rule labels.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup1Rule { get; set; }
        /// <summary>
        /// Txt_LoadGroup1 to Txt_LoadGroup4 each take at most 19 characters (MaxLength 19). Text
        /// longer than that can still be set from code, for example when a setup file is imported.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup4 { get; set; }
        /// <summary>
        /// Starts disabled with MaxLength 19, at x 273; groups 1 and 2 sit one pixel to the left,
        /// at x 272.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup3 { get; set; }
        /// <summary>
        /// Sits at x 173 and y 157, left of Txt_LoadGroup4.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup4 { get; set; }
        /// <summary>
        /// Sits at x 173 and y 133, left of Txt_LoadGroup3.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup3 { get; set; }
        /// <summary>
        /// Starts disabled with MaxLength 19, 24 pixels below Txt_LoadGroup1.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup2 { get; set; }
        /// <summary>
        /// Starts disabled with MaxLength 19, the first of four name boxes spaced 24 pixels apart
        /// from y 84.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_LoadGroup1 { get; set; }
        /// <summary>
        /// Sits at x 172 and y 109, left of Txt_LoadGroup2.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup2 { get; set; }
        /// <summary>
        /// Sits at x 172 and y 85, left of Txt_LoadGroup1.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroup1 { get; set; }
        /// <summary>
        /// Also editable, not read-only, and placed at (6,19) like the description box on the first
        /// page.
        /// </summary>
        internal virtual global::System.Windows.Forms.TextBox Txt_DefineLoadGroupDescription { get; set; }
        /// <summary>
        /// The items are the strings "0" to "4", so SelectedIndex equals the number of load groups.
        /// SelectedItem is a string, not a number.
        /// </summary>
        internal virtual global::System.Windows.Forms.ComboBox CB_LoadGroupCount { get; set; }
        /// <summary>
        /// Uses the larger 9.75 point bold font of the first page, while the other labels on this
        /// page use 9 point.
        /// </summary>
        internal virtual global::System.Windows.Forms.Label Lbl_LoadGroupCount { get; set; }
        /// <summary>
        /// Form-level, at y 698 below both group boxes; its Click goes to Btn_Back_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_Back { get; set; }
        /// <summary>
        /// Form-level next to Back; its Click goes to Btn_Next_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_Next { get; set; }
        /// <summary>
        /// Cancel and Help start disabled and have no Click handler wired here.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_Cancel { get; set; }
        /// <summary>
        /// Starts disabled and has no handler here, so clicking it does nothing unless code
        /// elsewhere adds one.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_Help { get; set; }
        /// <summary>
        /// Its Click goes to Btn_SaveSetup_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_SaveSetup { get; set; }
        /// <summary>
        /// Its Click goes to Btn_SaveSetupAs_Click; SaveFileDialog1 is the only save dialog on the
        /// form.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_SaveSetupAs { get; set; }
        /// <summary>
        /// Placed at the bottom left with the navigation row; its Click goes to
        /// Btn_ResetSetup_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_ResetSetup { get; set; }
        /// <summary>
        /// Its Click goes to Btn_DeleteSetup_Click.
        /// </summary>
        internal virtual global::System.Windows.Forms.Button Btn_DeleteSetup { get; set; }
        /// <summary>
        /// Datasets for setup values, temporary working rows and the main single-line diagram
        /// tables; the grids below bind to them through the binding sources.
        /// No control in this form binds to DataSetCreateSLD1.
        /// </summary>
        internal DataSetCreateSLD DataSetCreateSLD1 { get; set; }
        /// <summary>
        /// FileName is preset to "OpenFileDialog1", which appears in the name box unless code
        /// clears it first; no Filter or InitialDirectory is set here.
        /// </summary>
        internal virtual global::System.Windows.Forms.OpenFileDialog OpenFileDialogSetupPath { get; set; }
        /// <summary>
        /// No properties are set here, so it opens with the dialog defaults.
        /// </summary>
        internal virtual global::System.Windows.Forms.SaveFileDialog SaveFileDialog1 { get; set; }
        /// <summary>
        /// Rows prepared before the single-line diagram is built.
        /// DT_PreSLD, DT_SLD, DT_Unique and DT_InactiveSLD all come from DataSetCreateSLDMain1.
        /// Their grids sit at x 649 and beyond, while the form's client width is 631, so they lie
        /// outside the visible area unless the form is widened.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource DT_PreSLDBindingSource { get; set; }
        /// <summary>
        /// IncludeSchema keeps the table schema in the serialized dataset; this one object backs
        /// all four grid binding sources, so clearing one of its tables empties the matching grid.
        /// </summary>
        internal DataSetCreateSLDMain DataSetCreateSLDMain1 { get; set; }
        /// <summary>
        /// AutoGenerateColumns is false, so only the listed columns appear. Each column's
        /// DataPropertyName must match a column name in DT_PreSLD exactly, or that grid column
        /// stays empty.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridView DT_PreSLDDataGridView { get; set; }
        /// <summary>
        /// Columns 1 to 11 show, in order, Section, GroupNum, Phase, kWh, kW, kVA, ConCount, kVAR,
        /// hP, MeterNum and ConActive; the grid shows them in the order they are passed to
        /// AddRange.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn1 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn2 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn3 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn4 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn5 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn6 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn7 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn8 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn9 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn10 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn11 { get; set; }
        /// <summary>
        /// Finished single-line diagram rows; these are what Btn_ExportSLD writes out.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource DT_SLDBindingSource { get; set; }
        /// <summary>
        /// DT_SLD splits each quantity into A_, B_ and C_ columns (for example A_kWh, B_kWh and
        /// C_kWh), while DT_PreSLD holds one value per quantity plus Phase. A new quantity
        /// therefore needs three columns here.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridView DT_SLDDataGridView { get; set; }
        /// <summary>
        /// Column 12 is Section and column 13 is LdGrpNum. DT_SLD names its group column LdGrpNum,
        /// while DT_PreSLD names it GroupNum.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn12 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn13 { get; set; }
        /// <summary>
        /// Columns 14 to 31 hold six quantities with three phase columns each (6 by 3 is 18), and
        /// with Section, LdGrpNum, MeterNum and ConActive the grid has 22 columns.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn14 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn15 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn16 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn17 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn18 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn19 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn20 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn21 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn22 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn23 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn24 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn25 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn26 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn27 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn28 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn29 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn30 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn31 { get; set; }
        /// <summary>
        /// MeterNum and ConActive keep single columns here, without A_, B_ and C_ parts.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn32 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn33 { get; set; }
        /// <summary>
        /// One column of distinct values, used to list what a chosen field holds.
        /// DT_Unique is shown with the single column Section.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource DT_UniqueBindingSource { get; set; }
        /// <summary>
        /// Placed at x 659 and 172 wide, so it ends at x 831, left of DT_InactiveSLDDataGridView at
        /// x 874.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridView DT_UniqueDataGridView { get; set; }
        /// <summary>
        /// Its DataPropertyName is Section, so DT_Unique must have a column of exactly that name or
        /// this grid stays empty.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn34 { get; set; }
        /// <summary>
        /// Keeps consumers whose active status marks them inactive, so they stay out of the main
        /// diagram table.
        /// </summary>
        internal global::System.Windows.Forms.BindingSource DT_InactiveSLDBindingSource { get; set; }
        /// <summary>
        /// DT_InactiveSLD uses the same eleven column names as DT_PreSLD, so a schema change to one
        /// of these tables should be made to both.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridView DT_InactiveSLDDataGridView { get; set; }
        /// <summary>
        /// Columns 35 to 45 repeat the DataPropertyNames of columns 1 to 11, in the same order.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn35 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn36 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn37 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn38 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn39 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn40 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn41 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn42 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn43 { get; set; }
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn44 { get; set; }
        /// <summary>
        /// The last column; EndInit on this grid runs only after its binding source has finished
        /// its own EndInit.
        /// </summary>
        internal virtual global::System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn45 { get; set; }
    }
}

#pragma warning restore 1591
