/*
 * Declares the fields of a Windows Forms wizard window: its controls, typed data sets and
 * DataViews, binding objects, SQL Server connection and command objects, and the form's own
 * working state. Many controls come in sets that share a suffix. The fifteen suffixes Sub, PC1,
 * PC2, SC1, SC2, Sec, Rcl, Fuse, Ldr, OCD, Reg, Cap, Xfmr, Switch and Con each name a TabPage, a
 * DataGridView and a DataView. Sixteen cmp_pyxis_model_update objects are created by field
 * initializers, and fifteen UpdateCompleteState fields match all but TranslateData by name. The
 * using static directive lets code here name static members and nested types of
 * cmp_pyxis_model_update without qualifying them.
 */
using static SYBELIA.cmp_pyxis_model_update;

namespace SYBELIA
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
    {
        /// <summary>
        /// A typed data set for the setup. DataView1 below is a live view over one DataTable. Its
        /// Sort and RowFilter change only which rows the view exposes and in what order; they never
        /// copy rows or remove them from the table. Edits made through the view go straight to the
        /// table's rows.
        /// </summary>
        internal DataSetSetup DataSetSetup1;
        internal System.Data.DataView DataView1;
        /// <summary>
        /// A TabPage field alone does not make a page appear. A page shows only while it sits in a
        /// TabControl's TabPages collection, so removing it from that collection hides it but
        /// leaves the field and its controls alive.
        /// </summary>
        internal System.Windows.Forms.TabControl TabControlSetup;
        /// <summary>
        /// First of the fifteen suffixed tab pages. The same suffix names the page's DataGridView
        /// and DataView, so the grid and view for a category can be found by searching for the
        /// suffix, whatever order they are declared in.
        /// </summary>
        internal System.Windows.Forms.TabPage TabPageSub;
        internal System.Windows.Forms.TabPage TabPagePC1;
        internal System.Windows.Forms.Label FieldsConstantsHeading;
        internal System.Windows.Forms.Label LabelCheckBoxDescription;
        internal System.Windows.Forms.Label Label1;
        /// <summary>
        /// The setup file commands are not declared together. BtnMapSetupNew, BtnMapSetupOpen and
        /// TxtMapSetupFile appear much further down, so search for the BtnMapSetup prefix rather
        /// than relying on position when changing this group.
        /// </summary>
        internal System.Windows.Forms.Button BtnMapSetupDelete;
        internal System.Windows.Forms.Button BtnMapSetupSaveAs;
        internal System.Windows.Forms.Button BtnMapSetupApply;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.Label Label14;
        /// <summary>
        /// The controls on this page are declared in runs of CheckBox, Label, Button and TextBox,
        /// but the digits do not line up across control kinds. CheckBox13 is declared with Label19,
        /// Button14 and TextBox14, CheckBox14 with Label20, Button15 and TextBox15, and so on up to
        /// CheckBox22 with Label28, Button23 and TextBox23. Match controls by how they are used,
        /// not by their numbers.
        /// </summary>
        internal System.Windows.Forms.TabPage TabPage1;
        internal System.Windows.Forms.CheckBox CheckBox13;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.Button Button14;
        internal System.Windows.Forms.TextBox TextBox14;
        internal System.Windows.Forms.CheckBox CheckBox14;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.Button Button15;
        internal System.Windows.Forms.TextBox TextBox15;
        internal System.Windows.Forms.CheckBox CheckBox15;
        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.Button Button16;
        internal System.Windows.Forms.TextBox TextBox16;
        internal System.Windows.Forms.CheckBox CheckBox16;
        internal System.Windows.Forms.Label Label22;
        internal System.Windows.Forms.Button Button17;
        internal System.Windows.Forms.TextBox TextBox17;
        internal System.Windows.Forms.CheckBox CheckBox17;
        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.Button Button18;
        internal System.Windows.Forms.TextBox TextBox18;
        internal System.Windows.Forms.CheckBox CheckBox18;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Button Button19;
        internal System.Windows.Forms.TextBox TextBox19;
        internal System.Windows.Forms.CheckBox CheckBox19;
        internal System.Windows.Forms.Label Label25;
        internal System.Windows.Forms.Button Button20;
        internal System.Windows.Forms.TextBox TextBox20;
        internal System.Windows.Forms.CheckBox CheckBox20;
        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.Button Button21;
        internal System.Windows.Forms.TextBox TextBox21;
        internal System.Windows.Forms.CheckBox CheckBox21;
        internal System.Windows.Forms.Label Label27;
        internal System.Windows.Forms.Button Button22;
        internal System.Windows.Forms.TextBox TextBox22;
        internal System.Windows.Forms.CheckBox CheckBox22;
        internal System.Windows.Forms.Label Label28;
        internal System.Windows.Forms.Button Button23;
        internal System.Windows.Forms.TextBox TextBox23;
        /// <summary>
        /// After TextBox23 the run changes shape. Label29, CheckBox23, CheckBox24, Label30 and
        /// Label31 come first, then Button24 to Button26, each followed by the TextBox with the
        /// same number and preceded by Label32 to Label34. So in this tail the button and text box
        /// digits do match.
        /// </summary>
        internal System.Windows.Forms.Label Label29;
        internal System.Windows.Forms.CheckBox CheckBox23;
        internal System.Windows.Forms.CheckBox CheckBox24;
        internal System.Windows.Forms.Label Label30;
        internal System.Windows.Forms.Label Label31;
        internal System.Windows.Forms.Label Label32;
        internal System.Windows.Forms.Button Button24;
        internal System.Windows.Forms.TextBox TextBox24;
        internal System.Windows.Forms.Label Label33;
        internal System.Windows.Forms.Button Button25;
        internal System.Windows.Forms.TextBox TextBox25;
        internal System.Windows.Forms.Label Label34;
        internal System.Windows.Forms.Button Button26;
        internal System.Windows.Forms.TextBox TextBox26;
        /// <summary>
        /// The same layout as TabPage1, with different numbers. CheckBox25 goes with Label35,
        /// Button27 and TextBox27, through CheckBox34 with Label44, Button36 and TextBox36. Then
        /// come Label45, CheckBox35 and CheckBox36 and Labels 46 to 48. Last are Button37 to
        /// Button39, each with the same-numbered TextBox.
        /// </summary>
        internal System.Windows.Forms.TabPage TabPage2;
        internal System.Windows.Forms.CheckBox CheckBox25;
        internal System.Windows.Forms.Label Label35;
        internal System.Windows.Forms.Button Button27;
        internal System.Windows.Forms.TextBox TextBox27;
        internal System.Windows.Forms.CheckBox CheckBox26;
        internal System.Windows.Forms.Label Label36;
        internal System.Windows.Forms.Button Button28;
        internal System.Windows.Forms.TextBox TextBox28;
        internal System.Windows.Forms.CheckBox CheckBox27;
        internal System.Windows.Forms.Label Label37;
        internal System.Windows.Forms.Button Button29;
        internal System.Windows.Forms.TextBox TextBox29;
        internal System.Windows.Forms.CheckBox CheckBox28;
        internal System.Windows.Forms.Label Label38;
        internal System.Windows.Forms.Button Button30;
        internal System.Windows.Forms.TextBox TextBox30;
        internal System.Windows.Forms.CheckBox CheckBox29;
        internal System.Windows.Forms.Label Label39;
        internal System.Windows.Forms.Button Button31;
        internal System.Windows.Forms.TextBox TextBox31;
        internal System.Windows.Forms.CheckBox CheckBox30;
        internal System.Windows.Forms.Label Label40;
        internal System.Windows.Forms.Button Button32;
        internal System.Windows.Forms.TextBox TextBox32;
        internal System.Windows.Forms.CheckBox CheckBox31;
        internal System.Windows.Forms.Label Label41;
        internal System.Windows.Forms.Button Button33;
        internal System.Windows.Forms.TextBox TextBox33;
        internal System.Windows.Forms.CheckBox CheckBox32;
        internal System.Windows.Forms.Label Label42;
        internal System.Windows.Forms.Button Button34;
        internal System.Windows.Forms.TextBox TextBox34;
        internal System.Windows.Forms.CheckBox CheckBox33;
        internal System.Windows.Forms.Label Label43;
        internal System.Windows.Forms.Button Button35;
        internal System.Windows.Forms.TextBox TextBox35;
        internal System.Windows.Forms.CheckBox CheckBox34;
        internal System.Windows.Forms.Label Label44;
        internal System.Windows.Forms.Button Button36;
        internal System.Windows.Forms.TextBox TextBox36;
        internal System.Windows.Forms.Label Label45;
        internal System.Windows.Forms.CheckBox CheckBox35;
        internal System.Windows.Forms.CheckBox CheckBox36;
        internal System.Windows.Forms.Label Label46;
        internal System.Windows.Forms.Label Label47;
        internal System.Windows.Forms.Label Label48;
        internal System.Windows.Forms.Button Button37;
        internal System.Windows.Forms.TextBox TextBox37;
        internal System.Windows.Forms.Label Label49;
        internal System.Windows.Forms.Button Button38;
        internal System.Windows.Forms.TextBox TextBox38;
        internal System.Windows.Forms.Label Label50;
        internal System.Windows.Forms.Button Button39;
        internal System.Windows.Forms.TextBox TextBox39;
        internal System.Windows.Forms.TabPage TabPage3;
        internal System.Windows.Forms.Label Label51;
        /// <summary>
        /// The four columns declared after DataGridViewSub are a map name, a constant, a value and
        /// a FieldOrConstant checkbox column. A checkbox cell's Value is typed object, not bool, so
        /// reading it needs a cast or conversion that copes with null or DBNull.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridViewSub;
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ConstantDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ValueDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn FieldOrConstantDataGridViewCheckBoxColumn;
        /// <summary>
        /// Several DataViews can sit on the same DataTable with different RowFilter and Sort
        /// settings. A row filtered out of one view can therefore still appear in another, and
        /// deleting it through either view removes it from the shared table.
        /// </summary>
        internal System.Data.DataView DataViewSub;
        /// <summary>
        /// DataSetPrevSetup is a typed data set separate from DataSetSetup1 and has its own view.
        /// Because they are distinct DataSet instances, a row edited in one does not appear in the
        /// other unless code copies it across.
        /// </summary>
        internal DataSetPrevSetup DataSetPrevSetup;
        internal System.Data.DataView DataViewPrevSetup;
        internal System.Windows.Forms.Button BtnMapSetupNew;
        internal System.Data.DataView DataViewPC1;
        internal System.Windows.Forms.DataGridView DataGridViewPC1;
        internal System.Windows.Forms.TabPage TabPageRcl;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.DataGridView DataGridViewRcl;
        internal System.Data.DataView DataViewRcl;
        internal System.Windows.Forms.TabPage TabPageFuse;
        internal System.Data.DataView DataViewFuse;
        internal System.Windows.Forms.DataGridView DataGridViewFuse;
        internal System.Windows.Forms.Label Label5;
        /// <summary>
        /// The wizard host. Its step fields are a start step, three intermediate steps
        /// (ModelEquipSetup, CreateFiles, SynchMapModel) and a finish step. SynchMapModel is
        /// declared after FinishStep1, but field declaration order has no effect on the order of
        /// the steps.
        /// </summary>
        internal WizardBase.WizardControl WizardControl1;
        internal WizardBase.StartStep StartStep1;
        internal WizardBase.IntermediateStep IntermediateStep_ModelEquipSetup;
        internal WizardBase.IntermediateStep IntermediateStep_CreateFiles;
        internal WizardBase.FinishStep FinishStep1;
        internal WizardBase.IntermediateStep IntermediateStep_SynchMapModel;
        /// <summary>
        /// The browse button, path text box and OpenFileDialog for the SEQ file. The dialog's
        /// FileName is meaningful only after ShowDialog returns DialogResult.OK; when the user
        /// closes it, ShowDialog returns DialogResult.Cancel.
        /// </summary>
        internal System.Windows.Forms.Button SEQPathBrowseButton;
        internal System.Windows.Forms.TextBox txtCurrentSEQPath;
        internal System.Windows.Forms.OpenFileDialog OpenFileDialogSEQ;
        /// <summary>
        /// DataViewSEQPath and DataViewSeq are two separate views, and DataSetSEQfile1 sits between
        /// them. C# names are case-sensitive, so Seq and SEQ must be typed exactly when picking
        /// one.
        /// </summary>
        internal System.Data.DataView DataViewSEQPath;
        internal DataSetSEQfile DataSetSEQfile1;
        internal System.Data.DataView DataViewSeq;
        /// <summary>
        /// The text columns declared after DataGridView2 are A1 and A2 followed by X3 to X50, which
        /// makes 50 columns (2 + 48). A column shows in a grid only once it is added to that grid's
        /// Columns collection; the field alone binds nothing.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A1DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A2DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X3DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X4DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X5DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X6DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X7DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X8DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X9DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X10DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X11DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X12DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X13DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X14DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X15DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X16DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X17DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X18DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X19DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X20DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X21DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X22DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X23DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X24DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X25DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X26DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X27DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X28DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X29DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X30DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X31DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X32DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X33DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X34DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X35DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X36DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X37DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X38DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X39DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X40DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X41DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X42DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X43DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X44DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X45DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X46DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X47DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X48DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X49DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X50DataGridViewTextBoxColumn;
        /// <summary>
        /// DataGridView1 is followed by a single column, DataGridViewTextBoxColumn17. A further
        /// Path column is declared a few lines below it, after Labels 4 to 10.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn17;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.DataGridViewTextBoxColumn PathDataGridViewTextBoxColumn;
        internal System.Windows.Forms.TreeView TreeViewSubs;
        /// <summary>
        /// WriteSTDButton and, further down, CalcSTDTimeButton and DataGridSTD share the STD tag
        /// with DataSetSTDfile1 and DataViewStd.
        /// </summary>
        internal System.Windows.Forms.Button WriteSTDButton;
        /// <summary>
        /// A typed data set followed by three views (DataViewCoords, DataViewStd, DataViewMpt). A
        /// DataView's Table can point at any DataTable, so which data set each view reads is fixed
        /// where the view is configured, not by this declaration order.
        /// </summary>
        internal DataSetMPTfile DataSetMPTfile1;
        internal System.Data.DataView DataViewCoords;
        internal System.Data.DataView DataViewStd;
        internal System.Data.DataView DataViewMpt;
        /// <summary>
        /// The compile-data grid. It is related by name to Txt_CompileDataReport and
        /// Lbl_CompileTime, which are declared further down.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridViewCompileData;
        /// <summary>
        /// Two tree views whose names pair with DataViewUnresolvedEquip and DataViewModelEquip. A
        /// TreeView keeps its own nodes and is not data-bound, so any link to those views has to be
        /// made in code.
        /// </summary>
        internal System.Windows.Forms.TreeView TreeViewUnresolvedEquip;
        internal System.Windows.Forms.TreeView TreeViewModelEquip;
        /// <summary>
        /// A typed data set for equipment reconciliation. The views named MapEquip, ModelEquip,
        /// UnresolvedEquip, ResolvedEquip and EmptyEquipFields are declared at different points in
        /// the list.
        /// </summary>
        internal DataSetReconcileEquip DataSetReconcileEquip1;
        internal System.Data.DataView DataViewMapEquip;
        /// <summary>
        /// DataGridView4 is followed by three text columns: equipment type, description and name.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn EquipTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn EquipDescriptionDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn EquipNameDataGridViewTextBoxColumn;
        /// <summary>
        /// DataGridView5 and DataGridView6 are each declared right next to a view (ModelEquip and
        /// UnresolvedEquip). Being declared together does not bind them; a grid shows a view's rows
        /// only once its DataSource is set to that view.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView5;
        internal System.Data.DataView DataViewModelEquip;
        internal System.Windows.Forms.DataGridView DataGridView6;
        internal System.Data.DataView DataViewUnresolvedEquip;
        /// <summary>
        /// Three column sets with parallel names follow. Map and Unresolved each have SectionType,
        /// DeviceGroup, EquipType, EquipDescription and EquipName. Model has EquipType,
        /// DeviceGroup, EquipDescription and EquipName but no section type column, so the sets are
        /// not a one-to-one match.
        /// </summary>
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapSectionType;
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapDeviceGroup;
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapEquipTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapEquipDescriptionDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn MapEquipNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn UnresolvedSectionTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn UnresolvedDeviceGroupDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn UnresolvedEquipTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn UnresolvedEquipDescriptionDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn UnresolvedEquipNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ModelEquipTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ModelDeviceGroup;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ModelEquipDescription;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ModelEquipNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.TabPage TabPageSC1;
        internal System.Windows.Forms.DataGridView DataGridViewSC1;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.Label Label16;
        /// <summary>
        /// DataGridView7 is followed by the usual checkbox, two text and button column group, plus
        /// two more text columns (DataGridViewTextBoxColumn20 and 21), six columns in all.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView7;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn DataGridViewCheckBoxColumn5;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn18;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn19;
        internal System.Windows.Forms.DataGridViewButtonColumn DataGridViewButtonColumn3;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn20;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn21;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Label Label12;
        internal System.Data.DataView DataViewSC1;
        internal System.Windows.Forms.TabPage TabPageLdr;
        internal System.Windows.Forms.DataGridView DataGridViewLdr;
        internal System.Data.DataView DataViewLdr;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label Label18;
        internal System.Windows.Forms.TabPage TabPageOCD;
        internal System.Windows.Forms.DataGridView DataGridViewOCD;
        internal System.Windows.Forms.Label Label52;
        internal System.Windows.Forms.Label Label53;
        internal System.Data.DataView DataViewOCD;
        internal System.Windows.Forms.TabPage TabPageReg;
        internal System.Windows.Forms.DataGridView DataGridViewReg;
        internal System.Windows.Forms.Label Label54;
        internal System.Windows.Forms.Label Label55;
        internal System.Data.DataView DataViewReg;
        internal System.Windows.Forms.TabPage TabPageCap;
        internal System.Windows.Forms.DataGridView DataGridViewCap;
        internal System.Data.DataView DataViewCap;
        internal System.Windows.Forms.Label Label56;
        internal System.Windows.Forms.Label Label57;
        internal System.Windows.Forms.TabPage TabPageXfmr;
        internal System.Windows.Forms.DataGridView DataGridViewXfmr;
        internal System.Data.DataView DataViewXfmr;
        internal System.Windows.Forms.Label Label58;
        internal System.Windows.Forms.Label Label59;
        /// <summary>
        /// DataViewSwitch is declared before its tab page. Declaration order has no effect on
        /// layout or binding.
        /// </summary>
        internal System.Data.DataView DataViewSwitch;
        internal System.Windows.Forms.TabPage TabPageSwitch;
        internal System.Windows.Forms.DataGridView DataGridViewSwitch;
        internal System.Windows.Forms.Label Label60;
        internal System.Windows.Forms.Label Label61;
        internal System.Windows.Forms.TabPage TabPageCon;
        internal System.Windows.Forms.DataGridView DataGridViewCon;
        internal System.Data.DataView DataViewCon;
        internal System.Windows.Forms.Label Label62;
        internal System.Windows.Forms.Label Label63;
        internal System.Windows.Forms.TreeView TreeViewSelectEquip;
        /// <summary>
        /// Twelve text columns with unrelated numbers (2, 45, 6, 25, 29, 12, 16, 33, 37, 41, 49,
        /// 53). Their numbers say nothing about which grid holds them or in what position.
        /// </summary>
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn45;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn6;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn25;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn29;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn12;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn16;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn33;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn37;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn41;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn49;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn53;
        /// <summary>
        /// The setup file controls: an open button, a path text box, an OpenFileDialog, a
        /// SaveFileDialog and DataViewSetupPath. A SaveFileDialog only returns a chosen path in
        /// FileName; it does not create or write the file itself.
        /// </summary>
        internal System.Windows.Forms.Button BtnMapSetupOpen;
        internal System.Windows.Forms.TextBox TxtMapSetupFile;
        internal System.Windows.Forms.OpenFileDialog OpenFileDialogSetup;
        internal System.Windows.Forms.SaveFileDialog SaveFileDialog1;
        internal System.Data.DataView DataViewSetupPath;
        /// <summary>
        /// DataViewResolvedEquip and BtnResolveEquip are declared side by side, while the other
        /// reconciliation views are elsewhere in the list.
        /// </summary>
        internal System.Data.DataView DataViewResolvedEquip;
        internal System.Windows.Forms.Button BtnResolveEquip;
        /// <summary>
        /// DataGridSTD lacks the View part that every other grid name has, so searches for
        /// DataGridView will not find it.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView8;
        internal System.Windows.Forms.DataGridView DataGridSTD;
        /// <summary>
        /// DataViewEmptyEquipFields is followed by DataGridView10 and four columns: section type,
        /// equipment type, section name and column name.
        /// </summary>
        internal System.Data.DataView DataViewEmptyEquipFields;
        internal System.Windows.Forms.DataGridView DataGridView10;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SectionTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn EquipType;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SectionNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ColumnNameDataGridViewTextBoxColumn;
        /// <summary>
        /// Resolved rows keep both a model equipment name and a map equipment name in separate
        /// columns, alongside their type and description.
        /// </summary>
        internal System.Windows.Forms.DataGridViewTextBoxColumn ResEquipTypeDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ResEquipDescriptionDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ResModelEquipNameDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ResMapEquipNameDataGridViewTextBoxColumn;
        /// <summary>
        /// DataGridView11 is followed by columns for a section name, a from point (X, Y), a to
        /// point (X, Y) and a section parent.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView11;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SectionNameDataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn FromPointXDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn FromPointYDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ToPointXDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn ToPointYDataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SectionParentDataGridViewTextBoxColumn;
        /// <summary>
        /// A FolderBrowserDialog gives its result in SelectedPath, and only after ShowDialog
        /// returns DialogResult.OK.
        /// </summary>
        internal System.Windows.Forms.FolderBrowserDialog FolderBrowserDialog1;
        internal System.Windows.Forms.Button BtnSplitLines;
        internal System.Windows.Forms.Button BtnFlipLines;
        internal System.Windows.Forms.TextBox Txt_CompileDataReport;
        /// <summary>
        /// A run of 35 text columns: A0 to A8 (nine) plus X9 to X34 (twenty-six). A trailing 1
        /// marks names that would clash with columns declared earlier, so
        /// A1DataGridViewTextBoxColumn and A1DataGridViewTextBoxColumn1 are two different fields.
        /// </summary>
        internal System.Windows.Forms.DataGridViewTextBoxColumn A0DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A1DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A2DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A3DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A4DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A5DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A6DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A7DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A8DataGridViewTextBoxColumn;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X9DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X10DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X11DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X12DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X13DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X14DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X15DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X16DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X17DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X18DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X19DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X20DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X21DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X22DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X23DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X24DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X25DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X26DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X27DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X28DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X29DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X30DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X31DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X32DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X33DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X34DataGridViewTextBoxColumn1;
        /// <summary>
        /// A ContextMenuStrip opens only on controls whose ContextMenuStrip property is set to it.
        /// CMS1_ClipboardCopy is its copy item; a second strip with its own copy item is declared
        /// further down.
        /// </summary>
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
        internal System.Windows.Forms.ToolStripMenuItem CMS1_ClipboardCopy;
        /// <summary>
        /// The RecEquip file controls are a path text box plus six buttons: Save As, Save, Apply,
        /// Open, Delete and Clear. mCurrentRecEquipPath below is a private string that is null
        /// until assigned.
        /// </summary>
        internal System.Windows.Forms.TextBox TxtRecEquipFile;
        internal System.Windows.Forms.Label Label66;
        internal System.Windows.Forms.Button BtnRecEquipSaveAs;
        internal System.Windows.Forms.Button BtnRecEquipSave;
        internal System.Windows.Forms.Button BtnRecEquipApply;
        internal System.Windows.Forms.Button BtnRecEquipOpen;
        internal System.Windows.Forms.Button BtnRecEquipDelete;
        internal System.Windows.Forms.Button BtnRecEquipClear;
        /// <summary>
        /// Lbl_CompileTime and, further down, Lbl_SubstationProgress are labels. Windows Forms
        /// controls may only be touched on the thread that created them, so updating them from
        /// other threads needs Invoke or BeginInvoke.
        /// </summary>
        internal System.Windows.Forms.Label Lbl_CompileTime;
        internal System.Windows.Forms.TextBox TextBox3;
        internal System.Windows.Forms.TextBox TextBox2;
        internal System.Windows.Forms.Label Label65;
        internal System.Windows.Forms.Label Label67;
        internal System.Windows.Forms.Label Label68;
        internal System.Windows.Forms.Label Label69;
        internal System.Windows.Forms.Label Label70;
        internal System.Windows.Forms.Label Lbl_SubstationProgress;
        /// <summary>
        /// The ConToPC group is a view, a checkbox and a context menu strip with its own clipboard
        /// copy item, kept apart from ContextMenuStrip1.
        /// </summary>
        internal System.Data.DataView DataViewConToPC;
        internal System.Windows.Forms.CheckBox Chk_ConToPC;
        internal System.Windows.Forms.ContextMenuStrip ContextMenuStripConToPC;
        internal System.Windows.Forms.ToolStripMenuItem CMSConToPC_ClipboardCopy;
        /// <summary>
        /// DataViewSwitches and DataViewSwitch differ by one letter and are two distinct DataView
        /// fields, so check which one a line means before editing.
        /// </summary>
        internal System.Data.DataView DataViewSwitches;
        internal System.Windows.Forms.Button CalcSTDTimeButton;
        /// <summary>
        /// Another run of 35 text columns with the same A0 to A8 and X9 to X34 shape, told apart by
        /// trailing digits 2 or 4, such as A0DataGridViewTextBoxColumn2 and
        /// X9DataGridViewTextBoxColumn4.
        /// </summary>
        internal System.Windows.Forms.DataGridView DataGridView3;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A0DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A1DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A2DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A3DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A4DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A5DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A6DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A7DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn A8DataGridViewTextBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X9DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X10DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X11DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X12DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X13DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X14DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X15DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X16DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X17DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X18DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X19DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X20DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X21DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X22DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X23DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X24DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X25DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X26DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X27DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X28DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X29DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X30DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X31DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X32DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X33DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn X34DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.TextBox TextBox4;
        internal System.Windows.Forms.Button Btn_CreateSLD;
        /// <summary>
        /// Three more suffixed tab pages (PC2, SC2, Sec). Their views and grids are declared just
        /// below.
        /// </summary>
        internal System.Windows.Forms.TabPage TabPagePC2;
        internal System.Windows.Forms.TabPage TabPageSC2;
        internal System.Windows.Forms.TabPage TabPageSec;
        internal System.Windows.Forms.Label Label71;
        internal System.Windows.Forms.Label Label74;
        internal System.Windows.Forms.Label Label75;
        internal System.Windows.Forms.Label Label76;
        internal System.Windows.Forms.Label Label77;
        internal System.Windows.Forms.Label Label78;
        internal System.Data.DataView DataViewPC2;
        internal System.Data.DataView DataViewSC2;
        internal System.Windows.Forms.DataGridView DataGridViewPC2;
        internal System.Windows.Forms.DataGridView DataGridViewSC2;
        internal System.Windows.Forms.DataGridView DataGridViewSec;
        internal System.Data.DataView DataViewSec;
        internal System.Windows.Forms.Button Btn_Version;
        /// <summary>
        /// Fifteen groups of four columns follow, each a checkbox, two text columns and a button
        /// column, in that order. Most take their prefix (Sub, PC, SC, Ldr, Rcl, Fuse, OCD, Reg,
        /// Cap, Xfmr, Switch, Con) followed by the digits 1 to 4.
        /// </summary>
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Sub1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Sub2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Sub3;
        internal System.Windows.Forms.DataGridViewButtonColumn Sub4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn PC1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn PC2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn PC3;
        internal System.Windows.Forms.DataGridViewButtonColumn PC4;
        /// <summary>
        /// Three of the groups carry generic names instead of a prefix:
        /// DataGridViewCheckBoxColumn1, 2 and 3, each with two DataGridViewTextBoxColumn fields and
        /// a DataGridViewButtonColumn. The generic numbers are not the same across the four fields
        /// of a group.
        /// </summary>
        internal System.Windows.Forms.DataGridViewCheckBoxColumn DataGridViewCheckBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn3;
        internal System.Windows.Forms.DataGridViewButtonColumn DataGridViewButtonColumn1;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn SC1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SC2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn SC3;
        internal System.Windows.Forms.DataGridViewButtonColumn SC4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn DataGridViewCheckBoxColumn2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn4;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn5;
        internal System.Windows.Forms.DataGridViewButtonColumn DataGridViewButtonColumn2;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Ldr1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Ldr2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Ldr3;
        internal System.Windows.Forms.DataGridViewButtonColumn Ldr4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Rcl1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Rcl2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Rcl3;
        internal System.Windows.Forms.DataGridViewButtonColumn Rcl4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Fuse1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Fuse2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Fuse3;
        internal System.Windows.Forms.DataGridViewButtonColumn Fuse4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn DataGridViewCheckBoxColumn3;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn7;
        internal System.Windows.Forms.DataGridViewTextBoxColumn DataGridViewTextBoxColumn8;
        internal System.Windows.Forms.DataGridViewButtonColumn DataGridViewButtonColumn4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn OCD1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn OCD2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn OCD3;
        internal System.Windows.Forms.DataGridViewButtonColumn OCD4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Reg1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Reg2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Reg3;
        internal System.Windows.Forms.DataGridViewButtonColumn Reg4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Cap1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Cap2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Cap3;
        internal System.Windows.Forms.DataGridViewButtonColumn Cap4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Xfmr1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Xfmr2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Xfmr3;
        internal System.Windows.Forms.DataGridViewButtonColumn Xfmr4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Switch1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Switch2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Switch3;
        internal System.Windows.Forms.DataGridViewButtonColumn Switch4;
        internal System.Windows.Forms.DataGridViewCheckBoxColumn Con1;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Con2;
        internal System.Windows.Forms.DataGridViewTextBoxColumn Con3;
        internal System.Windows.Forms.DataGridViewButtonColumn Con4;
        internal System.Windows.Forms.Button Btn_SaveSetupAsTxt;
        internal System.Windows.Forms.TextBox TextBox7;
        /// <summary>
        /// SelectedItem on a ComboBox is typed object and Text is a string, so a numeric tolerance
        /// taken from it needs parsing. A parse that can fail, such as int.TryParse, returns false
        /// on text that is not a number.
        /// </summary>
        internal System.Windows.Forms.ComboBox CB_XYTolerance;
        internal System.Windows.Forms.Label Lbl_XYTolerance;
        internal System.Windows.Forms.Button Btn_MissingParents;
        internal DataSetSTDfile DataSetSTDfile1;
        internal System.Windows.Forms.Button BtnFlowCheck;
        internal System.Windows.Forms.Button Btn_SubFlags;
        /// <summary>
        /// From here most fields are private. components is the designer's IContainer; disposing a
        /// Container disposes every component added to it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Child controls of a SplitContainer go into its Panel1 or Panel2, not into the container
        /// itself. Moving the splitter resizes both panels.
        /// </summary>
        private System.Windows.Forms.PictureBox pictureBox1;
        private System.Windows.Forms.SplitContainer splitContainer1;
        private System.Windows.Forms.SplitContainer splitContainer2;
        /// <summary>
        /// The BindingSource tracks the current row for controls bound through it. A pending row
        /// edit reaches ds_Systems_To_Update only after BindingSource.EndEdit, and rows changed in
        /// the data set reach the database only when a save writes them back.
        /// </summary>
        private System.Windows.Forms.BindingSource tbl_systemsBindingSource;
        private Ds_Systems_To_Update ds_Systems_To_Update;
        private System.Windows.Forms.SplitContainer splitContainer3;
        private System.Windows.Forms.Label label64;
        private System.Windows.Forms.DataGridView tbl_systemsDataGridView;
        private System.Windows.Forms.BindingNavigator tbl_systemsBindingNavigator;
        /// <summary>
        /// These are the ToolStrip items a BindingNavigator drives for add, delete, move first,
        /// previous, next, last, position and count once they are assigned to its item properties.
        /// </summary>
        private System.Windows.Forms.ToolStripButton bindingNavigatorAddNewItem;
        private System.Windows.Forms.ToolStripLabel bindingNavigatorCountItem;
        private System.Windows.Forms.ToolStripButton bindingNavigatorDeleteItem;
        private System.Windows.Forms.ToolStripButton bindingNavigatorMoveFirstItem;
        private System.Windows.Forms.ToolStripButton bindingNavigatorMovePreviousItem;
        private System.Windows.Forms.ToolStripSeparator bindingNavigatorSeparator;
        private System.Windows.Forms.ToolStripTextBox bindingNavigatorPositionItem;
        private System.Windows.Forms.ToolStripSeparator bindingNavigatorSeparator1;
        private System.Windows.Forms.ToolStripButton bindingNavigatorMoveNextItem;
        private System.Windows.Forms.ToolStripButton bindingNavigatorMoveLastItem;
        private System.Windows.Forms.ToolStripSeparator bindingNavigatorSeparator2;
        /// <summary>
        /// BindingNavigator has no built-in save item property, so this button does nothing until a
        /// Click handler is attached to it.
        /// </summary>
        private System.Windows.Forms.ToolStripButton tbl_systemsBindingNavigatorSaveItem;
        /// <summary>
        /// SF1 is a second SaveFileDialog, separate from SaveFileDialog1. Each keeps its own
        /// FileName and Filter between uses.
        /// </summary>
        private System.Windows.Forms.ToolStrip toolStrip1;
        private System.Windows.Forms.ToolStripButton toolStripButton1;
        private System.Windows.Forms.SaveFileDialog SF1;
        private Ds_Process_Elements ds_Process_Elements1;
        /// <summary>
        /// A ListView shows the header of columnHeader1 only when its View is Details; in other
        /// views the columns are ignored.
        /// </summary>
        private System.Windows.Forms.ToolStrip toolStrip2;
        private System.Windows.Forms.ToolStripButton toolStripButton2;
        private System.Windows.Forms.ListView listView1;
        /// <summary>
        /// A System.Windows.Forms.Timer raises Tick on the UI thread, so Tick handlers can touch
        /// controls directly. A long Tick handler blocks the window. Interval is in milliseconds,
        /// and setting Enabled to false stops further ticks.
        /// </summary>
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.Label StatusLabel;
        /// <summary>
        /// The form's single SqlConnection. ExecuteReader and ExecuteNonQuery need the command's
        /// Connection open, whereas SqlDataAdapter.Fill opens a closed connection and closes it
        /// again. With pooling, Close returns the physical link to the pool.
        /// </summary>
        private System.Data.SqlClient.SqlConnection SqlCon1;
        /// <summary>
        /// A SqlCommand kept as a field keeps its Parameters collection between runs. A reused
        /// command therefore sends its previous parameter values unless code resets them.
        /// </summary>
        private System.Data.SqlClient.SqlCommand SqlComGetSectDevices;
        /// <summary>
        /// The phase translation data set, BS_phaseTranslation and dataGridView9 with its
        /// existing-phase and translate-to columns are declared apart, with two toolbar buttons in
        /// between.
        /// </summary>
        private DsPhaseTranslation dsPhaseTranslation1;
        private System.Windows.Forms.ToolStripButton toolStripButton3;
        private System.Windows.Forms.BindingSource BS_phaseTranslation;
        private System.Windows.Forms.ToolStripButton toolStripButton4;
        /// <summary>
        /// Private grid columns whose names partly repeat earlier ones. A trailing 1 or 2 keeps
        /// each name unique, so A1DataGridViewTextBoxColumn2 is not A1DataGridViewTextBoxColumn.
        /// </summary>
        private System.Windows.Forms.DataGridViewTextBoxColumn A1DataGridViewTextBoxColumn2;
        private System.Windows.Forms.DataGridViewTextBoxColumn A2DataGridViewTextBoxColumn2;
        private System.Windows.Forms.DataGridViewTextBoxColumn A3DataGridViewTextBoxColumn1;
        private System.Windows.Forms.DataGridViewTextBoxColumn A4DataGridViewTextBoxColumn1;
        private System.Windows.Forms.DataGridViewTextBoxColumn A6DataGridViewTextBoxColumn1;
        private System.Windows.Forms.DataGridViewTextBoxColumn A7DataGridViewTextBoxColumn1;
        /// <summary>
        /// Long is a valid identifier here, because only the lowercase long is a C# keyword.
        /// </summary>
        private System.Windows.Forms.DataGridViewTextBoxColumn X11;
        private System.Windows.Forms.DataGridViewTextBoxColumn Lat;
        private System.Windows.Forms.DataGridViewTextBoxColumn Long;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn10;
        private System.Windows.Forms.DataGridViewTextBoxColumn dataGridViewTextBoxColumn11;
        /// <summary>
        /// The checkbox column RestartPredictionEngine sits next to the text column RestartURL.
        /// Their cells hold object values, like every other DataGridView cell.
        /// </summary>
        private System.Windows.Forms.DataGridViewCheckBoxColumn dataGridViewCheckBoxColumn4;
        private System.Windows.Forms.DataGridViewCheckBoxColumn RestartPredictionEngine;
        private System.Windows.Forms.DataGridViewTextBoxColumn RestartURL;
        /// <summary>
        /// Two further commands for the same SqlConnection field. Each keeps its own CommandText,
        /// CommandType and Parameters, and they share nothing except whatever Connection they are
        /// given.
        /// </summary>
        private System.Data.SqlClient.SqlCommand SqlComCalculateElementGeometry;
        private System.Data.SqlClient.SqlCommand SqlComCalculateGeometryForXYData;
        private System.Windows.Forms.SplitContainer splitContainer4;
        private System.Windows.Forms.SplitContainer splitContainer5;
        /// <summary>
        /// dataGridView9 starts with a lowercase d. It differs by case from the DataGridView fields
        /// and is internal while its neighbours are private.
        /// </summary>
        internal System.Windows.Forms.DataGridView dataGridView9;
        private System.Windows.Forms.DataGridViewTextBoxColumn existingPhaseDataGridViewTextBoxColumn;
        private System.Windows.Forms.DataGridViewTextBoxColumn translateToDataGridViewTextBoxColumn;

        /// <summary>
        /// The fields from here on have no access modifier, so they are private. They start at
        /// their defaults: 0 for int, null for string and false for bool.
        /// </summary>
        int mSubTracker;
        /// <summary>
        /// Both strings are null until assigned. string.IsNullOrEmpty tests the unassigned and
        /// empty cases in one call.
        /// </summary>
        string mMapName;
        string mNewSetupName;
        /// <summary>
        /// The current setup and RecEquip paths are null until a path is stored. Path methods such
        /// as Path.GetFileName throw or misbehave on null in some framework versions, so test the
        /// value before using it.
        /// </summary>
        string mCurrentSetupPath;
        string mCurrentRecEquipPath;
        /// <summary>
        /// The lowercase mcancel is false until set. Being private, it can only be set by this
        /// class's own code.
        /// </summary>
        bool mcancel;
        string mFieldName;
        bool mIsChecked;
        string mLayerName;
        /// <summary>
        /// Two private flags, false until set. They are independent fields, so setting one leaves
        /// the other unchanged.
        /// </summary>
        bool mCompileStdFlag;
        bool mReconcileEquipFlag;
        /// <summary>
        /// The int tolerance starts at 0 until assigned.
        /// </summary>
        int mXYTolerance;

        /// <summary>
        /// Field initializers run before the constructor body, once per form instance. Each form
        /// therefore owns sixteen separate cmp_pyxis_model_update objects, and no two fields share
        /// an instance. The fields are public, so other code can reach them through a form
        /// reference.
        /// </summary>
        public cmp_pyxis_model_update SubstationUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update RecloserUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update FuseUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update SectionalizerUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update OverCurrentDeviceUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update SwitchUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update TransformerUpdate = new cmp_pyxis_model_update();
        /// <summary>
        /// PrimaryLine1Update and PrimaryLine2Update, and likewise the two SecondaryLine objects,
        /// are separate instances. State kept in one does not show in the other.
        /// </summary>
        public cmp_pyxis_model_update PrimaryLine1Update = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update PrimaryLine2Update = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update SecondaryLine1Update = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update SecondaryLine2Update = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update LeaderUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update RegulatorUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update CapacitorUpdate = new cmp_pyxis_model_update();
        public cmp_pyxis_model_update ConsumerUpdate = new cmp_pyxis_model_update();
        /// <summary>
        /// TranslateData is the only update object with no matching UpdateCompleteState field
        /// below: sixteen objects against fifteen state fields.
        /// </summary>
        public cmp_pyxis_model_update TranslateData = new cmp_pyxis_model_update();
        /// <summary>
        /// One state field per update object above, matched by name: mSubstationUpdateState goes
        /// with SubstationUpdate, and so on down to mConsumerUpdateState with ConsumerUpdate. Each
        /// holds the default value of UpdateCompleteState until assigned.
        /// </summary>
        UpdateCompleteState mSubstationUpdateState;
        UpdateCompleteState mRecloserUpdateState;
        UpdateCompleteState mFuseUpdateState;
        UpdateCompleteState mSectionalizerUpdateState;
        UpdateCompleteState mOverCurrentDeviceUpdateState;
        UpdateCompleteState mSwitchUpdateState;
        UpdateCompleteState mTransformerUpdateState;
        UpdateCompleteState mPrimaryLine1UpdateState;
        UpdateCompleteState mPrimaryLine2UpdateState;
        UpdateCompleteState mSecondaryLine1UpdateState;
        UpdateCompleteState mSecondaryLine2UpdateState;
        UpdateCompleteState mLeaderUpdateState;
        UpdateCompleteState mRegulatorUpdateState;
        UpdateCompleteState mCapacitorUpdateState;
        UpdateCompleteState mConsumerUpdateState;
        /// <summary>
        /// Both strings are null until assigned. C# string concatenation treats null as empty, so
        /// "x" + mUpdateMessage gives "x" rather than throwing.
        /// </summary>
        string mUpdateMessage;
        string mUpdateDetail;
        /// <summary>
        /// The current SQL instance and database names, both null until assigned. They are separate
        /// from the SqlCon1 connection above; changing them does not change SqlCon1's
        /// ConnectionString.
        /// </summary>
        string mCurrentSQLinstance;
        string mCurrentDatabaseName;
    }
}
