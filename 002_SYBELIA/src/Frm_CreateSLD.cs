using Microsoft.VisualBasic;
using System.Diagnostics;
using System.Windows.Forms;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.NetworkAnalysis;
using ESRI.ArcGIS.Geometry;

namespace SYBELIA
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class Frm_CreateSLD : Form
    {
        internal TextBox Txt_SetupFile;
        internal Label Lbl_SetupFile;
        internal Button Btn_ImportSetup;
        internal ComboBox CB_MapLayer;
        internal Label Lbl_MapLayer;
        internal ComboBox CB_SectionName;
        internal Label Lbl_SectionName;
        internal Label Lbl_GroupCode;
        internal ComboBox CB_GroupCode;
        internal Label Lbl_Phase;
        internal ComboBox CB_Phase;
        internal Label Lbl_kWh;
        internal ComboBox CB_kWh;
        internal Label Lbl_kW;
        internal ComboBox CB_kW;
        internal Label Lbl_kVA;
        internal ComboBox CB_kVA;
        internal Label Lbl_Consumer;
        internal ComboBox CB_ConCount;
        internal Label Lbl_kVAR;
        internal ComboBox CB_kVAR;
        internal Label Lbl_hP;
        internal ComboBox CB_hP;
        internal Label Lbl_MeterNum;
        internal ComboBox CB_MeterNum;
        internal Label Lbl_ConActive;
        internal ComboBox CB_ConActive;
        internal TextBox Txt_FieldDataDescription;
        internal GroupBox GB_MapFields;
        /// <summary>
        /// When checked, the text in Txt_SectionNamePrefix is put in front of each section name.
        /// </summary>
        internal CheckBox Chk_SectionNamePrefix;
        internal TextBox Txt_SectionNamePrefix;
        internal Label Lbl_ConActiveCustomYes;
        /// <summary>
        /// When checked, active status is read with the user's own yes and no words in the two
        /// boxes below, not with default values.
        /// </summary>
        internal CheckBox Chk_ConActiveCustom;
        internal TextBox Txt_ConActiveCustomNo;
        internal TextBox Txt_ConActiveCustomYes;
        internal Label Lbl_ConActiveCustomNo;
        internal GroupBox GB_LoadGroups;
        internal TextBox Txt_LoadGroup2;
        internal TextBox Txt_LoadGroup1;
        internal Label Lbl_LoadGroup2;
        internal Label Lbl_LoadGroup1;
        internal TextBox Txt_DefineLoadGroupDescription;
        internal ComboBox CB_LoadGroupCount;
        internal Label Lbl_LoadGroupCount;
        internal TextBox Txt_LoadGroup4;
        internal TextBox Txt_LoadGroup3;
        internal Label Lbl_LoadGroup4;
        internal Label Lbl_LoadGroup3;
        internal Label Lbl_LoadGroup1Rule;
        internal TextBox Txt_AssignLoadGroupDescription;
        internal Label Lbl_LoadGroupDefaultRule;
        internal Label Lbl_LoadGroup4Rule;
        internal Label Lbl_LoadGroup3Rule;
        internal Label Lbl_LoadGroup2Rule;
        internal ComboBox CB_LoadGroupDefaultRule;
        internal TextBox Txt_LoadGroup4Rule;
        internal TextBox Txt_LoadGroup3Rule;
        internal TextBox Txt_LoadGroup2Rule;
        internal TextBox Txt_LoadGroup1Rule;
        internal Button Btn_Back;
        internal Button Btn_Next;
        internal Button Btn_Cancel;
        internal Button Btn_Help;
        internal Button Btn_SaveSetup;
        internal Button Btn_SaveSetupAs;
        internal Button Btn_ResetSetup;
        internal Button Btn_DeleteSetup;
        /// <summary>
        /// Datasets for setup values, temporary working rows and the main single-line diagram
        /// tables; the grids below bind to them through the binding sources.
        /// </summary>
        internal DataSetCreateSLD DataSetCreateSLD1;
        internal DataSetCreateSLDTemp DataSetCreateSLDTemp1;
        internal BindingSource BindingSource1;
        internal BindingSource BindingSource2;
        internal BindingSource BindingSource3;
        internal BindingSource BindingSource4;
        internal BindingSource BindingSource5;
        internal BindingSource BindingSource6;
        internal BindingSource BindingSource7;
        internal BindingSource BindingSource8;
        internal BindingSource BindingSource9;
        internal BindingSource BindingSource10;
        internal BindingSource BindingSource11;
        internal OpenFileDialog OpenFileDialogSetupPath;
        internal SaveFileDialog SaveFileDialog1;
        internal TextBox TextBox1;
        internal Button Btn_ExportSLD;
        internal DataSetCreateSLDMain DataSetCreateSLDMain1;
        /// <summary>
        /// Rows prepared before the single-line diagram is built.
        /// </summary>
        internal BindingSource DT_PreSLDBindingSource;
        internal DataGridView DT_PreSLDDataGridView;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn1;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn2;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn3;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn4;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn5;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn6;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn7;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn8;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn9;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn10;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn11;
        /// <summary>
        /// Finished single-line diagram rows; these are what Btn_ExportSLD writes out.
        /// </summary>
        internal BindingSource DT_SLDBindingSource;
        internal DataGridView DT_SLDDataGridView;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn12;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn13;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn14;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn15;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn16;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn17;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn18;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn19;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn20;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn21;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn22;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn23;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn24;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn25;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn26;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn27;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn28;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn29;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn30;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn31;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn32;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn33;
        /// <summary>
        /// One column of distinct values, used to list what a chosen field holds.
        /// </summary>
        internal BindingSource DT_UniqueBindingSource;
        internal DataGridView DT_UniqueDataGridView;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn34;
        /// <summary>
        /// Keeps consumers whose active status marks them inactive, so they stay out of the main
        /// diagram table.
        /// </summary>
        internal BindingSource DT_InactiveSLDBindingSource;
        internal DataGridView DT_InactiveSLDDataGridView;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn35;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn36;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn37;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn38;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn39;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn40;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn41;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn42;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn43;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn44;
        internal DataGridViewTextBoxColumn DataGridViewTextBoxColumn45;
        /// <summary>
        /// Shows how far the build has got, since going through every consumer of a large layer can
        /// take a while.
        /// </summary>
        internal ProgressBar PB_CreateSLD;
        internal Label Lbl_PBCreateSLD;
        internal Button Btn_ConActiveHelp;
        internal TextBox TextBox9;
        internal TextBox TextBox8;
        internal TextBox TextBox7;
        internal TextBox TextBox6;
        internal TextBox TextBox5;
        internal TextBox TextBox4;
        internal TextBox TextBox3;
        internal TextBox TextBox2;

        /// <summary>
        /// Name of the map layer chosen in CB_MapLayer, kept so later wizard pages work against the
        /// same layer.
        /// </summary>
        private string mMapLayer;
        private bool mLayerFlag;
        /// <summary>
        /// Index of the wizard page now shown; Back and Next move through pages by changing this
        /// value.
        /// </summary>
        private int mCurrentPage;
        /// <summary>
        /// Number of load groups in use, from CB_LoadGroupCount; consumers go into at most four
        /// groups, so this stays between one and four.
        /// </summary>
        private int mGroupCount;
        /// <summary>
        /// Names of the four load groups, read from the Txt_LoadGroup boxes; a name beyond the
        /// current group count is left unused.
        /// </summary>
        private string mLoadGroup1;
        private string mLoadGroup2;
        private string mLoadGroup3;
        private string mLoadGroup4;

        /// <summary>
        /// Keeps the debugger from stepping into this designer-generated teardown during normal
        /// debugging.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // components is null when the designer added no non-visual components, and Dispose
                // can also arrive from the finalizer with disposing false; in that case managed
                // objects must not be touched.
                if (disposing && components != null)
                {
                    // Disposes the container of non-visual components such as the binding sources,
                    // datasets and file dialogs registered with it; controls on the form are
                    // released by the base call instead.
                    components.Dispose();
                }
            }
            finally
            {
                // Runs in finally so the base Form always releases its window handle and child
                // controls, even when disposing the component container throws.
                base.Dispose(disposing);
            }
        }
    }
}
