using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace SYBELIA
{
    /// <summary>
    /// The form's designer part: creates the controls and components the wizard's code uses, the
    /// steps and containers they sit in, binds the data views to the typed DataSets and attaches
    /// the event handlers. Step order (CurrentStepIndex): 0 start and tools, 1 map setup,
    /// 2 model equipment (.seq), 3 compile, 4 reconcile equipment, 5 preview/export/update,
    /// 6 finish.
    /// </summary>
    public partial class frm_GIS_EA_Conversion
    {
        internal WizardBase.IntermediateStep IntermediateStep_MapSetup;
        internal WizardBase.IntermediateStep IntermediateStep_PreviewExport;
        internal System.Windows.Forms.Button Btn_ExportSTDasXML;

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            const int W = 880, H = 520, Top0 = 8; // step size as designed (the wizard shows title and buttons around it)
            this.components = new System.ComponentModel.Container();
            // 
            // typed DataSets
            // 
            this.DataSetSetup1 = new DataSetSetup();
            this.DataSetSEQfile1 = new DataSetSEQfile();
            this.DataSetSTDfile1 = new DataSetSTDfile();
            this.DataSetMPTfile1 = new DataSetMPTfile();
            this.DataSetReconcileEquip1 = new DataSetReconcileEquip();
            this.ds_Systems_To_Update = new Ds_Systems_To_Update();
            this.ds_Process_Elements1 = new Ds_Process_Elements();
            this.dsPhaseTranslation1 = new DsPhaseTranslation();
            foreach (DataSet ds in new DataSet[] { DataSetSetup1, DataSetSEQfile1, DataSetSTDfile1, DataSetMPTfile1,
                DataSetReconcileEquip1, ds_Systems_To_Update, ds_Process_Elements1, dsPhaseTranslation1 })
            {
                ds.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            }
            // 
            // data views
            // 
            this.DataView1 = new DataView(this.DataSetSetup1.DataTableSetup);
            this.DataView1.Sort = "Constant";
            this.DataViewSub = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Sub*'", "", DataViewRowState.CurrentRows);
            this.DataViewPC1 = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'PC1*'", "", DataViewRowState.CurrentRows);
            this.DataViewPC2 = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'PC2*'", "", DataViewRowState.CurrentRows);
            this.DataViewSC1 = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'SC1*'", "", DataViewRowState.CurrentRows);
            this.DataViewSC2 = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'SC2*'", "", DataViewRowState.CurrentRows);
            this.DataViewLdr = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Ldr*'", "", DataViewRowState.CurrentRows);
            this.DataViewRcl = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Rcl*'", "", DataViewRowState.CurrentRows);
            this.DataViewFuse = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'F*'", "", DataViewRowState.CurrentRows);
            this.DataViewSec = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'SEC*'", "", DataViewRowState.CurrentRows);
            this.DataViewOCD = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'OCD*'", "", DataViewRowState.CurrentRows);
            this.DataViewReg = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Reg*'", "", DataViewRowState.CurrentRows);
            this.DataViewCap = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Cap*'", "", DataViewRowState.CurrentRows);
            this.DataViewXfmr = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Xfmr*'", "", DataViewRowState.CurrentRows);
            this.DataViewSwitch = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Sw*'", "", DataViewRowState.CurrentRows);
            this.DataViewCon = new DataView(this.DataSetSetup1.DataTableSetup, "Constant LIKE 'Con*'", "", DataViewRowState.CurrentRows);
            this.DataViewSetupPath = new DataView(this.DataSetSetup1.tbl_SetupPath);
            this.DataViewSEQPath = new DataView(this.DataSetSEQfile1.tbl_SEQPath);
            this.DataViewSeq = new DataView(this.DataSetSEQfile1.tbl_SEQ);
            this.DataViewStd = new DataView(this.DataSetSTDfile1.tbl_STD);
            this.DataViewCoords = new DataView(this.DataSetSTDfile1.tbl_coords);
            this.DataViewSwitches = new DataView(this.DataSetSTDfile1.tbl_Switches);
            this.DataViewConToPC = new DataView(this.DataSetSTDfile1.tbl_ConToPC);
            this.DataViewMpt = new DataView(this.DataSetMPTfile1.Tbl_MPT);
            this.DataViewMapEquip = new DataView(this.DataSetReconcileEquip1.tbl_MapEquip);
            this.DataViewModelEquip = new DataView(this.DataSetReconcileEquip1.tbl_ModelEquip);
            this.DataViewUnresolvedEquip = new DataView(this.DataSetReconcileEquip1.tbl_UnresolvedEquip);
            this.DataViewResolvedEquip = new DataView(this.DataSetReconcileEquip1.tbl_ResolvedEquip);
            this.DataViewEmptyEquipFields = new DataView(this.DataSetReconcileEquip1.tbl_EmptyEquipFields);
            this.tbl_systemsBindingSource = new BindingSource(this.components);
            this.tbl_systemsBindingSource.DataSource = this.ds_Systems_To_Update;
            this.tbl_systemsBindingSource.DataMember = "tbl_systems";
            this.BS_phaseTranslation = new BindingSource(this.components);
            this.BS_phaseTranslation.DataSource = this.dsPhaseTranslation1;
            this.BS_phaseTranslation.DataMember = "tbl_phase_translation";
            // 
            // dialogs, timer, SQL
            // 
            this.OpenFileDialogSetup = new OpenFileDialog();
            this.OpenFileDialogSEQ = new OpenFileDialog();
            this.SaveFileDialog1 = new SaveFileDialog();
            this.SF1 = new SaveFileDialog();
            this.SF1.Filter = "CSV files (*.csv)|*.csv";
            this.SF1.DefaultExt = "csv";
            this.SF1.Title = "Export Preview to CSV";
            this.timer1 = new Timer(this.components);
            this.timer1.Interval = 1000;
            this.timer1.Tick += new EventHandler(this.timer1_Tick);
            this.SqlCon1 = new System.Data.SqlClient.SqlConnection();
            this.SqlComGetSectDevices = new System.Data.SqlClient.SqlCommand();
            this.SqlComGetSectDevices.CommandText = "SELECT        modelType\r\nFROM            tbl_sectionalizing_devices\r\nWHERE        (modelType NOT IN ('None'))";
            this.SqlComGetSectDevices.CommandTimeout = 180;
            this.SqlComGetSectDevices.Connection = this.SqlCon1;
            this.SqlComCalculateElementGeometry = new System.Data.SqlClient.SqlCommand();
            this.SqlComCalculateElementGeometry.CommandText = "CalculateElementGeometry";
            this.SqlComCalculateElementGeometry.CommandType = CommandType.StoredProcedure;
            this.SqlComCalculateElementGeometry.CommandTimeout = 600;
            this.SqlComCalculateElementGeometry.Connection = this.SqlCon1;
            this.SqlComCalculateGeometryForXYData = new System.Data.SqlClient.SqlCommand();
            this.SqlComCalculateGeometryForXYData.CommandText = "CalculateGeometryForXYData";
            this.SqlComCalculateGeometryForXYData.CommandType = CommandType.StoredProcedure;
            this.SqlComCalculateGeometryForXYData.CommandTimeout = 600;
            this.SqlComCalculateGeometryForXYData.Connection = this.SqlCon1;
            // 
            // wizard and steps
            // 
            this.WizardControl1 = new WizardBase.WizardControl();
            this.StartStep1 = new WizardBase.StartStep();
            this.IntermediateStep_MapSetup = new WizardBase.IntermediateStep();
            this.IntermediateStep_ModelEquipSetup = new WizardBase.IntermediateStep();
            this.IntermediateStep_CreateFiles = new WizardBase.IntermediateStep();
            this.IntermediateStep_SynchMapModel = new WizardBase.IntermediateStep();
            this.IntermediateStep_PreviewExport = new WizardBase.IntermediateStep();
            this.FinishStep1 = new WizardBase.FinishStep();
            this.SuspendLayout();
            this.WizardControl1.SuspendLayout();
            foreach (WizardBase.WizardStep step in new WizardBase.WizardStep[] { StartStep1, IntermediateStep_MapSetup,
                IntermediateStep_ModelEquipSetup, IntermediateStep_CreateFiles, IntermediateStep_SynchMapModel,
                IntermediateStep_PreviewExport, FinishStep1 })
            {
                step.Size = new Size(W, H);
            }
            this.StartStep1.Name = "StartStep1";
            this.StartStep1.Title = "PYXIS OMS Prediction Model Update";
            this.StartStep1.Subtitle = "Builds the PYXIS prediction model from the map. The tools below prepare the map.";
            this.IntermediateStep_MapSetup.Name = "IntermediateStep_MapSetup";
            this.IntermediateStep_MapSetup.Title = "Map Setup";
            this.IntermediateStep_MapSetup.Subtitle = "The setup (.sup) names the layer and the fields or values for each kind of equipment.";
            this.IntermediateStep_ModelEquipSetup.Name = "IntermediateStep_ModelEquipSetup";
            this.IntermediateStep_ModelEquipSetup.Title = "Model Equipment";
            this.IntermediateStep_ModelEquipSetup.Subtitle = "Choose the model equipment file (.seq).";
            this.IntermediateStep_CreateFiles.Name = "IntermediateStep_CreateFiles";
            this.IntermediateStep_CreateFiles.Title = "Compile Model";
            this.IntermediateStep_CreateFiles.Subtitle = "Check the substations and the equipment to include, then Compile.";
            this.IntermediateStep_SynchMapModel.Name = "IntermediateStep_SynchMapModel";
            this.IntermediateStep_SynchMapModel.Title = "Reconcile Equipment";
            this.IntermediateStep_SynchMapModel.Subtitle = "Drag map equipment onto model equipment, then Resolve.";
            this.IntermediateStep_PreviewExport.Name = "IntermediateStep_PreviewExport";
            this.IntermediateStep_PreviewExport.Title = "Preview, Export and Update";
            this.IntermediateStep_PreviewExport.Subtitle = "Review the model, export it, and update the PYXIS systems.";
            this.FinishStep1.Name = "FinishStep1";
            this.FinishStep1.Title = "Finished";
            this.FinishStep1.Subtitle = "Click Finish to close the wizard.";
            // 
            // step 0: start and map tools
            // 
            this.Btn_SubFlags = NewButton("Btn_SubFlags", "Substation Flags", 20, Top0 + 0, 150, this.Btn_SubFlags_Click);
            this.BtnFlowCheck = NewButton("BtnFlowCheck", "Flow Check", 20, Top0 + 35, 150, this.BtnFlowCheck_Click);
            this.BtnSplitLines = NewButton("BtnSplitLines", "Split Lines", 20, Top0 + 70, 150, this.BtnSplitLines_Click);
            this.BtnFlipLines = NewButton("BtnFlipLines", "Flip Lines", 20, Top0 + 105, 150, this.BtnFlipLines_Click);
            this.Btn_CreateSLD = NewButton("Btn_CreateSLD", "Create SLD", 20, Top0 + 140, 150, this.Btn_CreateSLD_Click);
            this.Btn_Version = NewButton("Btn_Version", "Version", 20, Top0 + 175, 150, this.Btn_Version_Click);
            this.StartStep1.Controls.AddRange(new Control[] { Btn_SubFlags, BtnFlowCheck, BtnSplitLines, BtnFlipLines, Btn_CreateSLD, Btn_Version });
            // 
            // step 1: map setup
            // 
            this.Label1 = new Label();
            this.Label1.AutoSize = true;
            this.Label1.Location = new Point(10, Top0 + 4);
            this.Label1.Text = "Setup file:";
            this.TxtMapSetupFile = new TextBox();
            this.TxtMapSetupFile.Name = "TxtMapSetupFile";
            this.TxtMapSetupFile.ReadOnly = true;
            this.TxtMapSetupFile.Location = new Point(80, Top0);
            this.TxtMapSetupFile.Size = new Size(W - 90, 20);
            this.TxtMapSetupFile.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            this.BtnMapSetupOpen = NewButton("BtnMapSetupOpen", "Open...", 10, Top0 + 28, 90, this.BtnMapSetupOpen_Click);
            this.BtnMapSetupNew = NewButton("BtnMapSetupNew", "New...", 105, Top0 + 28, 90, this.BtnMapSetupNew_Click);
            this.BtnMapSetupSaveAs = NewButton("BtnMapSetupSaveAs", "Save As...", 200, Top0 + 28, 90, this.BtnMapSetupSaveAs_Click);
            this.BtnMapSetupApply = NewButton("BtnMapSetupApply", "Apply", 295, Top0 + 28, 90, this.BtnMapSetupApply_Click);
            this.BtnMapSetupDelete = NewButton("BtnMapSetupDelete", "Delete", 390, Top0 + 28, 90, this.BtnMapSetupDelete_Click);
            this.Btn_SaveSetupAsTxt = NewButton("Btn_SaveSetupAsTxt", "Save as Text...", 485, Top0 + 28, 110, this.Btn_SaveSetupAsTxt_Click);
            this.TabControlSetup = new TabControl();
            this.TabControlSetup.Name = "TabControlSetup";
            this.TabControlSetup.Location = new Point(10, Top0 + 60);
            this.TabControlSetup.Size = new Size(W - 20, H - Top0 - 70);
            this.TabControlSetup.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            SetupGrid(out TabPageSub, "Substations", out DataGridViewSub, DataViewSub, out Sub1, out Sub2, out Sub3, out Sub4, DataGridSub_CellClick, DataGridViewSub_CellValueChanged);
            SetupGrid(out TabPagePC1, "Primary (1)", out DataGridViewPC1, DataViewPC1, out PC1, out PC2, out PC3, out PC4, DataGridPC1_CellClick, DataGridViewPC1_CellValueChanged);
            SetupGrid(out TabPagePC2, "Primary (2)", out DataGridViewPC2, DataViewPC2, out DataGridViewCheckBoxColumn1, out DataGridViewTextBoxColumn1, out DataGridViewTextBoxColumn3, out DataGridViewButtonColumn1, DataGridPC2_CellClick, DataGridViewPC2_CellValueChanged);
            SetupGrid(out TabPageSC1, "Secondary (1)", out DataGridViewSC1, DataViewSC1, out SC1, out SC2, out SC3, out SC4, DataGridSC1_CellClick, DataGridViewSC1_CellValueChanged);
            SetupGrid(out TabPageSC2, "Secondary (2)", out DataGridViewSC2, DataViewSC2, out DataGridViewCheckBoxColumn2, out DataGridViewTextBoxColumn4, out DataGridViewTextBoxColumn5, out DataGridViewButtonColumn2, DataGridSC2_CellClick, DataGridViewSC2_CellValueChanged);
            SetupGrid(out TabPageLdr, "Leaders", out DataGridViewLdr, DataViewLdr, out Ldr1, out Ldr2, out Ldr3, out Ldr4, DataGridLdr_CellClick, DataGridViewLdr_CellValueChanged);
            SetupGrid(out TabPageRcl, "Reclosers", out DataGridViewRcl, DataViewRcl, out Rcl1, out Rcl2, out Rcl3, out Rcl4, DataGridRcl_CellClick, DataGridViewRcl_CellValueChanged);
            SetupGrid(out TabPageFuse, "Fuses", out DataGridViewFuse, DataViewFuse, out Fuse1, out Fuse2, out Fuse3, out Fuse4, DataGridFuse_CellClick, DataGridViewFuse_CellValueChanged);
            SetupGrid(out TabPageSec, "Sectionalizers", out DataGridViewSec, DataViewSec, out DataGridViewCheckBoxColumn3, out DataGridViewTextBoxColumn7, out DataGridViewTextBoxColumn8, out DataGridViewButtonColumn4, DataGridSec_CellClick, DataGridViewSec_CellValueChanged);
            SetupGrid(out TabPageOCD, "Other OCDs", out DataGridViewOCD, DataViewOCD, out OCD1, out OCD2, out OCD3, out OCD4, DataGridOCD_CellClick, DataGridViewOCD_CellValueChanged);
            SetupGrid(out TabPageReg, "Regulators", out DataGridViewReg, DataViewReg, out Reg1, out Reg2, out Reg3, out Reg4, DataGridReg_CellClick, DataGridViewReg_CellValueChanged);
            SetupGrid(out TabPageCap, "Capacitors", out DataGridViewCap, DataViewCap, out Cap1, out Cap2, out Cap3, out Cap4, DataGridCap_CellClick, DataGridViewCap_CellValueChanged);
            SetupGrid(out TabPageXfmr, "Transformers", out DataGridViewXfmr, DataViewXfmr, out Xfmr1, out Xfmr2, out Xfmr3, out Xfmr4, DataGridXfmr_CellClick, DataGridViewXfmr_CellValueChanged);
            SetupGrid(out TabPageSwitch, "Switches", out DataGridViewSwitch, DataViewSwitch, out Switch1, out Switch2, out Switch3, out Switch4, DataGridSwitch_CellClick, DataGridViewSwitch_CellValueChanged);
            SetupGrid(out TabPageCon, "Consumers", out DataGridViewCon, DataViewCon, out Con1, out Con2, out Con3, out Con4, DataGridCon_CellClick, DataGridViewCon_CellValueChanged);
            this.TabControlSetup.TabPages.AddRange(new TabPage[] { TabPageSub, TabPagePC1, TabPagePC2, TabPageSC1, TabPageSC2, TabPageLdr,
                TabPageRcl, TabPageFuse, TabPageSec, TabPageOCD, TabPageReg, TabPageCap, TabPageXfmr, TabPageSwitch, TabPageCon });
            this.IntermediateStep_MapSetup.Controls.AddRange(new Control[] { Label1, TxtMapSetupFile, BtnMapSetupOpen, BtnMapSetupNew,
                BtnMapSetupSaveAs, BtnMapSetupApply, BtnMapSetupDelete, Btn_SaveSetupAsTxt, TabControlSetup });
            // 
            // step 2: model equipment (.seq)
            // 
            this.Label6 = new Label();
            this.Label6.AutoSize = true;
            this.Label6.Location = new Point(10, Top0 + 4);
            this.Label6.Text = "Equipment file (.seq):";
            this.txtCurrentSEQPath = new TextBox();
            this.txtCurrentSEQPath.Name = "txtCurrentSEQPath";
            this.txtCurrentSEQPath.ReadOnly = true;
            this.txtCurrentSEQPath.Location = new Point(130, Top0);
            this.txtCurrentSEQPath.Size = new Size(W - 240, 20);
            this.txtCurrentSEQPath.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            this.SEQPathBrowseButton = NewButton("SEQPathBrowseButton", "Browse...", W - 100, Top0 - 2, 90, this.SEQPathBrowseButton_Click);
            this.SEQPathBrowseButton.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.DataGridView2 = new DataGridView();
            this.DataGridView2.Name = "DataGridView2";
            this.DataGridView2.AllowUserToAddRows = false;
            this.DataGridView2.ReadOnly = true;
            this.DataGridView2.DataSource = this.DataViewSeq;
            this.DataGridView2.Location = new Point(10, Top0 + 30);
            this.DataGridView2.Size = new Size(W - 20, H - Top0 - 40);
            this.DataGridView2.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.IntermediateStep_ModelEquipSetup.Controls.AddRange(new Control[] { Label6, txtCurrentSEQPath, SEQPathBrowseButton, DataGridView2 });
            // 
            // step 3: compile
            // 
            this.TreeViewSubs = new TreeView();
            this.TreeViewSubs.Name = "TreeViewSubs";
            this.TreeViewSubs.CheckBoxes = true;
            this.TreeViewSubs.Location = new Point(10, Top0);
            this.TreeViewSubs.Size = new Size(260, H - Top0 - 10);
            this.TreeViewSubs.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            this.TreeViewSubs.AfterCheck += new TreeViewEventHandler(this.TreeViewSubs_AfterCheck);
            this.TreeViewSelectEquip = new TreeView();
            this.TreeViewSelectEquip.Name = "TreeViewSelectEquip";
            this.TreeViewSelectEquip.CheckBoxes = true;
            this.TreeViewSelectEquip.Location = new Point(280, Top0);
            this.TreeViewSelectEquip.Size = new Size(260, H - Top0 - 10);
            this.TreeViewSelectEquip.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            this.TreeViewSelectEquip.Nodes.Add(new TreeNode("ALL MODEL ELEMENTS", new TreeNode[] {
                new TreeNode("Substations"), new TreeNode("Primary Conductors (1)"), new TreeNode("Primary Conductors (2)"),
                new TreeNode("Secondary Conductors (1)"), new TreeNode("Secondary Conductors (2)"), new TreeNode("Consumer Leaders"),
                new TreeNode("Reclosers"), new TreeNode("Fuses"), new TreeNode("Sectionalizers"), new TreeNode("Other Overcurrent Devices"),
                new TreeNode("Regulators"), new TreeNode("Capacitors"), new TreeNode("Transformers"), new TreeNode("Switches/Open Points"),
                new TreeNode("Consumers") }));
            this.TreeViewSelectEquip.AfterCheck += new TreeViewEventHandler(this.TreeViewSelectEquip_AfterCheck);
            this.Lbl_XYTolerance = new Label();
            this.Lbl_XYTolerance.AutoSize = true;
            this.Lbl_XYTolerance.Location = new Point(555, Top0 + 4);
            this.Lbl_XYTolerance.Text = "XY decimal places:";
            this.CB_XYTolerance = new ComboBox();
            this.CB_XYTolerance.Name = "CB_XYTolerance";
            this.CB_XYTolerance.DropDownStyle = ComboBoxStyle.DropDownList;
            this.CB_XYTolerance.Items.AddRange(new object[] { "1", "2", "3", "4", "5", "6", "7", "8", "9", "10" });
            this.CB_XYTolerance.Location = new Point(670, Top0);
            this.CB_XYTolerance.Size = new Size(60, 21);
            this.CB_XYTolerance.SelectedIndexChanged += new EventHandler(this.CB_XYTolerance_SelectedIndexChanged);
            this.Chk_ConToPC = new CheckBox();
            this.Chk_ConToPC.Name = "Chk_ConToPC";
            this.Chk_ConToPC.AutoSize = true;
            this.Chk_ConToPC.Location = new Point(555, Top0 + 32);
            this.Chk_ConToPC.Text = "Compile consumer to primary list";
            this.CalcSTDTimeButton = NewButton("CalcSTDTimeButton", "Estimate Time", 555, Top0 + 62, 120, this.CalcSTDTimeButton_Click);
            this.WriteSTDButton = NewButton("WriteSTDButton", "Compile", 685, Top0 + 62, 120, this.WriteSTDButton_Click);
            this.Lbl_CompileTime = new Label();
            this.Lbl_CompileTime.Name = "Lbl_CompileTime";
            this.Lbl_CompileTime.AutoSize = true;
            this.Lbl_CompileTime.Visible = false;
            this.Lbl_CompileTime.Location = new Point(555, Top0 + 100);
            this.Lbl_SubstationProgress = new Label();
            this.Lbl_SubstationProgress.Name = "Lbl_SubstationProgress";
            this.Lbl_SubstationProgress.AutoSize = true;
            this.Lbl_SubstationProgress.Visible = false;
            this.Lbl_SubstationProgress.Location = new Point(555, Top0 + 122);
            this.Txt_CompileDataReport = new TextBox();
            this.Txt_CompileDataReport.Name = "Txt_CompileDataReport";
            this.Txt_CompileDataReport.Multiline = true;
            this.Txt_CompileDataReport.ReadOnly = true;
            this.Txt_CompileDataReport.Visible = false;
            this.Txt_CompileDataReport.Text = "Some model rows have no parent section. Click 'Missing Parents' to list them.";
            this.Txt_CompileDataReport.Location = new Point(555, Top0 + 150);
            this.Txt_CompileDataReport.Size = new Size(W - 565, 50);
            this.Btn_MissingParents = NewButton("Btn_MissingParents", "Missing Parents", 555, Top0 + 208, 120, this.Btn_MissingParents_Click);
            this.Btn_MissingParents.Visible = false;
            this.IntermediateStep_CreateFiles.Controls.AddRange(new Control[] { TreeViewSubs, TreeViewSelectEquip, Lbl_XYTolerance, CB_XYTolerance,
                Chk_ConToPC, CalcSTDTimeButton, WriteSTDButton, Lbl_CompileTime, Lbl_SubstationProgress, Txt_CompileDataReport, Btn_MissingParents });
            // 
            // step 4: reconcile equipment
            // 
            this.Label66 = new Label();
            this.Label66.AutoSize = true;
            this.Label66.Location = new Point(10, Top0 + 4);
            this.Label66.Text = "Reconcile file (.rec):";
            this.TxtRecEquipFile = new TextBox();
            this.TxtRecEquipFile.Name = "TxtRecEquipFile";
            this.TxtRecEquipFile.ReadOnly = true;
            this.TxtRecEquipFile.Location = new Point(130, Top0);
            this.TxtRecEquipFile.Size = new Size(W - 140, 20);
            this.TxtRecEquipFile.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            this.BtnRecEquipOpen = NewButton("BtnRecEquipOpen", "Open...", 10, Top0 + 28, 90, this.BtnRecEquipOpen_Click);
            this.BtnRecEquipApply = NewButton("BtnRecEquipApply", "Apply", 105, Top0 + 28, 90, this.BtnRecEquipApply_Click);
            this.BtnRecEquipSave = NewButton("BtnRecEquipSave", "Save", 200, Top0 + 28, 90, this.BtnRecEquipSave_Click);
            this.BtnRecEquipSaveAs = NewButton("BtnRecEquipSaveAs", "Save As...", 295, Top0 + 28, 90, this.BtnRecEquipSaveAs_Click);
            this.BtnRecEquipClear = NewButton("BtnRecEquipClear", "Clear", 390, Top0 + 28, 90, this.BtnRecEquipClear_Click);
            this.BtnRecEquipDelete = NewButton("BtnRecEquipDelete", "Delete", 485, Top0 + 28, 90, this.BtnRecEquipDelete_Click);
            this.BtnResolveEquip = NewButton("BtnResolveEquip", "Resolve", W - 100, Top0 + 28, 90, this.BtnResolveEquip_Click);
            this.BtnResolveEquip.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.TreeViewUnresolvedEquip = new TreeView();
            this.TreeViewUnresolvedEquip.Name = "TreeViewUnresolvedEquip";
            this.TreeViewUnresolvedEquip.AllowDrop = true;
            this.TreeViewUnresolvedEquip.Location = new Point(10, Top0 + 60);
            this.TreeViewUnresolvedEquip.Size = new Size(W / 2 - 15, H - Top0 - 70);
            this.TreeViewUnresolvedEquip.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
            this.TreeViewUnresolvedEquip.ItemDrag += new ItemDragEventHandler(this.TreeViewUnresolvedEquip_ItemDrag);
            this.TreeViewUnresolvedEquip.DragEnter += new DragEventHandler(this.TreeViewUnresolvedEquip_DragEnter);
            this.TreeViewUnresolvedEquip.DragDrop += new DragEventHandler(this.TreeViewUnresolvedEquip_DragDrop);
            this.TreeViewModelEquip = new TreeView();
            this.TreeViewModelEquip.Name = "TreeViewModelEquip";
            this.TreeViewModelEquip.AllowDrop = true;
            this.TreeViewModelEquip.Location = new Point(W / 2 + 5, Top0 + 60);
            this.TreeViewModelEquip.Size = new Size(W / 2 - 15, H - Top0 - 70);
            this.TreeViewModelEquip.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.TreeViewModelEquip.ItemDrag += new ItemDragEventHandler(this.TreeViewModelEquip_ItemDrag);
            this.TreeViewModelEquip.DragEnter += new DragEventHandler(this.TreeViewModelEquip_DragEnter);
            this.TreeViewModelEquip.DragDrop += new DragEventHandler(this.TreeViewModelEquip_DragDrop);
            this.IntermediateStep_SynchMapModel.Controls.AddRange(new Control[] { Label66, TxtRecEquipFile, BtnRecEquipOpen, BtnRecEquipApply,
                BtnRecEquipSave, BtnRecEquipSaveAs, BtnRecEquipClear, BtnRecEquipDelete, BtnResolveEquip, TreeViewUnresolvedEquip, TreeViewModelEquip });
            // 
            // step 5: preview, export, systems, phase translation, update log
            // 
            this.splitContainer1 = new SplitContainer();
            this.splitContainer2 = new SplitContainer();
            this.splitContainer3 = new SplitContainer();
            this.splitContainer1.SuspendLayout();
            this.splitContainer2.SuspendLayout();
            this.splitContainer3.SuspendLayout();
            this.splitContainer1.Orientation = Orientation.Horizontal;
            this.splitContainer1.Size = new Size(W, H);
            this.splitContainer1.SplitterDistance = 220;
            this.splitContainer1.Dock = DockStyle.Fill;
            this.DataGridSTD = new DataGridView();
            this.DataGridSTD.Name = "DataGridSTD";
            this.DataGridSTD.AutoGenerateColumns = false;
            this.DataGridSTD.AllowUserToAddRows = false;
            this.DataGridSTD.ReadOnly = true;
            this.DataGridSTD.Visible = false;
            this.DataGridSTD.Dock = DockStyle.Fill;
            this.A1DataGridViewTextBoxColumn2 = NewTextColumn("A1", "Element ID");
            this.A2DataGridViewTextBoxColumn2 = NewTextColumn("A2", "Type");
            this.A3DataGridViewTextBoxColumn1 = NewTextColumn("A3", "Phase");
            this.A4DataGridViewTextBoxColumn1 = NewTextColumn("A4", "Parent ID");
            this.A6DataGridViewTextBoxColumn1 = NewTextColumn("A6", "X");
            this.A7DataGridViewTextBoxColumn1 = NewTextColumn("A7", "Y");
            this.X11 = NewTextColumn("X11", "Substation ID");
            this.Lat = NewTextColumn("Lat", "Lat");
            this.Long = NewTextColumn("Long", "Long");
            this.DataGridSTD.Columns.AddRange(new DataGridViewColumn[] { A1DataGridViewTextBoxColumn2, A2DataGridViewTextBoxColumn2,
                A3DataGridViewTextBoxColumn1, A4DataGridViewTextBoxColumn1, A6DataGridViewTextBoxColumn1, A7DataGridViewTextBoxColumn1, X11, Lat, Long });
            this.DataGridSTD.DataSource = this.DataViewStd;
            this.toolStrip1 = new ToolStrip();
            this.toolStripButton1 = new ToolStripButton("Export Preview to CSV...");
            this.toolStripButton1.Click += new EventHandler(this.toolStripButton1_Click);
            this.toolStripButton3 = new ToolStripButton("Show F Element IDs");
            this.toolStripButton3.Click += new EventHandler(this.toolStripButton3_Click);
            this.Btn_ExportSTDasXML = new Button();
            this.Btn_ExportSTDasXML.Name = "Btn_ExportSTDasXML";
            this.Btn_ExportSTDasXML.Text = "Export STD as XML...";
            this.Btn_ExportSTDasXML.Size = new Size(180, 23);
            this.Btn_ExportSTDasXML.Click += new EventHandler(this.Btn_ExportSTDasXML_Click);
            this.toolStrip1.Items.AddRange(new ToolStripItem[] { toolStripButton1, new ToolStripControlHost(Btn_ExportSTDasXML), toolStripButton3 });
            this.splitContainer1.Panel1.Controls.Add(this.DataGridSTD);
            this.splitContainer1.Panel1.Controls.Add(this.toolStrip1);
            // systems to update (left, top) and phase translation (left, bottom)
            this.splitContainer2.Size = new Size(W, H - 224);
            this.splitContainer2.SplitterDistance = W / 2;
            this.splitContainer2.Dock = DockStyle.Fill;
            this.splitContainer3.Orientation = Orientation.Horizontal;
            this.splitContainer3.Size = new Size(W / 2, H - 224);
            this.splitContainer3.SplitterDistance = (H - 224) / 2;
            this.splitContainer3.Dock = DockStyle.Fill;
            this.tbl_systemsDataGridView = new DataGridView();
            this.tbl_systemsDataGridView.Name = "tbl_systemsDataGridView";
            this.tbl_systemsDataGridView.AutoGenerateColumns = false;
            this.tbl_systemsDataGridView.AllowUserToAddRows = false;
            this.tbl_systemsDataGridView.Dock = DockStyle.Fill;
            this.dataGridViewTextBoxColumn10 = NewTextColumn("SQLInstance", "SQL Instance");
            this.dataGridViewTextBoxColumn11 = NewTextColumn("DatabaseName", "Database");
            this.dataGridViewCheckBoxColumn4 = new DataGridViewCheckBoxColumn();
            this.dataGridViewCheckBoxColumn4.DataPropertyName = "UpdateSystem";
            this.dataGridViewCheckBoxColumn4.HeaderText = "Update";
            this.RestartPredictionEngine = new DataGridViewCheckBoxColumn();
            this.RestartPredictionEngine.DataPropertyName = "RestartPredictionEngine";
            this.RestartPredictionEngine.HeaderText = "Restart Prediction Engine";
            this.RestartURL = NewTextColumn("RestartURL", "Restart URL");
            this.tbl_systemsDataGridView.Columns.AddRange(new DataGridViewColumn[] { dataGridViewTextBoxColumn10, dataGridViewTextBoxColumn11,
                dataGridViewCheckBoxColumn4, RestartPredictionEngine, RestartURL });
            this.tbl_systemsDataGridView.DataSource = this.tbl_systemsBindingSource;
            this.tbl_systemsBindingNavigator = new BindingNavigator(true);
            this.tbl_systemsBindingNavigator.BindingSource = this.tbl_systemsBindingSource;
            this.tbl_systemsBindingNavigatorSaveItem = new ToolStripButton("Save Systems");
            this.tbl_systemsBindingNavigatorSaveItem.Click += new EventHandler(this.tbl_systemsBindingNavigatorSaveItem_Click);
            this.tbl_systemsBindingNavigator.Items.Add(this.tbl_systemsBindingNavigatorSaveItem);
            this.splitContainer3.Panel1.Controls.Add(this.tbl_systemsDataGridView);
            this.splitContainer3.Panel1.Controls.Add(this.tbl_systemsBindingNavigator);
            this.dataGridView9 = new DataGridView();
            this.dataGridView9.Name = "dataGridView9";
            this.dataGridView9.AutoGenerateColumns = false;
            this.dataGridView9.Dock = DockStyle.Fill;
            this.existingPhaseDataGridViewTextBoxColumn = NewTextColumn("ExistingPhase", "Existing Phase");
            this.translateToDataGridViewTextBoxColumn = NewTextColumn("TranslateTo", "Translate To");
            this.dataGridView9.Columns.AddRange(new DataGridViewColumn[] { existingPhaseDataGridViewTextBoxColumn, translateToDataGridViewTextBoxColumn });
            this.dataGridView9.DataSource = this.BS_phaseTranslation;
            this.label64 = new Label();
            this.label64.Dock = DockStyle.Top;
            this.label64.Text = "Phase translation";
            this.splitContainer3.Panel2.Controls.Add(this.dataGridView9);
            this.splitContainer3.Panel2.Controls.Add(this.label64);
            this.splitContainer2.Panel1.Controls.Add(this.splitContainer3);
            // update (right): run, save, log, status
            this.toolStrip2 = new ToolStrip();
            this.toolStripButton2 = new ToolStripButton("Update PYXIS Model");
            this.toolStripButton2.Click += new EventHandler(this.toolStripButton2_Click);
            this.toolStripButton4 = new ToolStripButton("Save Systems and Phase Translation");
            this.toolStripButton4.Click += new EventHandler(this.toolStripButton4_Click);
            this.toolStrip2.Items.AddRange(new ToolStripItem[] { toolStripButton2, toolStripButton4 });
            this.listView1 = new ListView();
            this.listView1.Name = "listView1";
            this.listView1.View = View.Details;
            this.listView1.HeaderStyle = ColumnHeaderStyle.None;
            this.listView1.FullRowSelect = true;
            this.listView1.Dock = DockStyle.Fill;
            this.columnHeader1 = new ColumnHeader();
            this.columnHeader1.Width = 600;
            this.listView1.Columns.Add(this.columnHeader1);
            this.StatusLabel = new Label();
            this.StatusLabel.Name = "StatusLabel";
            this.StatusLabel.Dock = DockStyle.Bottom;
            this.StatusLabel.Text = "Ready";
            this.splitContainer2.Panel2.Controls.Add(this.listView1);
            this.splitContainer2.Panel2.Controls.Add(this.toolStrip2);
            this.splitContainer2.Panel2.Controls.Add(this.StatusLabel);
            this.splitContainer1.Panel2.Controls.Add(this.splitContainer2);
            this.IntermediateStep_PreviewExport.Controls.Add(this.splitContainer1);
            this.splitContainer3.ResumeLayout(false);
            this.splitContainer2.ResumeLayout(false);
            this.splitContainer1.ResumeLayout(false);
            // 
            // WizardControl1
            // 
            this.WizardControl1.Name = "WizardControl1";
            this.WizardControl1.Dock = DockStyle.Fill;
            this.WizardControl1.WizardSteps.AddRange(new WizardBase.WizardStep[] { StartStep1, IntermediateStep_MapSetup,
                IntermediateStep_ModelEquipSetup, IntermediateStep_CreateFiles, IntermediateStep_SynchMapModel,
                IntermediateStep_PreviewExport, FinishStep1 });
            this.WizardControl1.NextButtonClick += new WizardBase.WizardNextButtonClickEventHandler(this.WizardControl1_NextButtonClick);
            this.WizardControl1.BackButtonClick += new WizardBase.WizardClickEventHandler(this.WizardControl1_BackButtonClick);
            this.WizardControl1.FinishButtonClick += this.WizardControl1_FinishButtonClick;
            this.WizardControl1.CancelButtonClick += this.WizardControl1_CancelButtonClick;
            // 
            // frm_GIS_EA_Conversion
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(W, H + 76);
            this.Controls.Add(this.WizardControl1);
            this.Name = "frm_GIS_EA_Conversion";
            this.Text = "PYXIS OMS Prediction Model Update";
            this.Load += new EventHandler(this.frm_GIS_EA_Conversion_Load);
            this.FormClosing += new FormClosingEventHandler(this.frm_GIS_EA_Conversion_FormClosing);
            this.WizardControl1.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        private static Button NewButton(string name, string text, int x, int y, int width, EventHandler click)
        {
            Button button = new Button();
            button.Name = name;
            button.Text = text;
            button.Location = new Point(x, y);
            button.Size = new Size(width, 23);
            button.UseVisualStyleBackColor = true;
            button.Click += click;
            return button;
        }

        private static DataGridViewTextBoxColumn NewTextColumn(string dataPropertyName, string headerText)
        {
            DataGridViewTextBoxColumn column = new DataGridViewTextBoxColumn();
            column.DataPropertyName = dataPropertyName;
            column.HeaderText = headerText;
            column.Name = dataPropertyName;
            return column;
        }

        /// <summary>
        /// One setup tab: a grid over its DataView with the columns 0 FieldOrConstant (check box),
        /// 1 Constant, 2 Value and 3 the "..." picker button, which the CellClick and
        /// CellValueChanged handlers address by index.
        /// </summary>
        private static void SetupGrid(out TabPage page, string caption, out DataGridView grid, DataView view,
            out DataGridViewCheckBoxColumn isField, out DataGridViewTextBoxColumn constant, out DataGridViewTextBoxColumn value,
            out DataGridViewButtonColumn pick, DataGridViewCellEventHandler cellClick, DataGridViewCellEventHandler cellValueChanged)
        {
            isField = new DataGridViewCheckBoxColumn();
            isField.DataPropertyName = "FieldOrConstant";
            isField.HeaderText = "Field";
            isField.Width = 40;
            constant = NewTextColumn("Constant", "Setting");
            constant.ReadOnly = true;
            constant.SortMode = DataGridViewColumnSortMode.NotSortable;
            constant.Width = 260;
            value = NewTextColumn("Value", "Value");
            value.SortMode = DataGridViewColumnSortMode.NotSortable;
            value.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            pick = new DataGridViewButtonColumn();
            pick.HeaderText = "";
            pick.Text = "...";
            pick.UseColumnTextForButtonValue = true;
            pick.Width = 30;
            grid = new DataGridView();
            grid.AutoGenerateColumns = false;
            grid.AllowUserToAddRows = false;
            grid.AllowUserToDeleteRows = false;
            grid.Dock = DockStyle.Fill;
            grid.Columns.AddRange(new DataGridViewColumn[] { isField, constant, value, pick });
            grid.DataSource = view;
            grid.CellClick += cellClick;
            grid.CellValueChanged += cellValueChanged;
            page = new TabPage(caption);
            page.Controls.Add(grid);
        }
    }
}
