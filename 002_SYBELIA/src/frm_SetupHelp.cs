using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Geodatabase;
 
namespace SYBELIA
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class frm_SetupHelp : System.Windows.Forms.Form
    {
        public frm_SetupHelp()
        {
            InitializeComponent();
        }

        // Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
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

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_SetupHelp));
            this.RichTextBox1 = new System.Windows.Forms.RichTextBox();
            this.ListBox1 = new System.Windows.Forms.ListBox();
            this.BtnSelect = new System.Windows.Forms.Button();
            this.BtnCancel = new System.Windows.Forms.Button();
            this.RB_SameAs = new System.Windows.Forms.RadioButton();
            this.RB_PickValue = new System.Windows.Forms.RadioButton();
            this.Txt_SameAsCond = new System.Windows.Forms.RichTextBox();
            this.CB_DomainName = new System.Windows.Forms.ComboBox();
            this.CB_DomainValue = new System.Windows.Forms.ComboBox();
            this.Chk_Domain = new System.Windows.Forms.CheckBox();
            this.Lbl_DomainName = new System.Windows.Forms.TextBox();
            this.Lbl_DomainValue = new System.Windows.Forms.TextBox();
            this.Lbl_DomainCheckbox = new System.Windows.Forms.RichTextBox();
            this.Lbl_DomainDescription = new System.Windows.Forms.TextBox();
            this.Txt_PhaseSameAsConsumer = new System.Windows.Forms.RichTextBox();
            this.RB_PhaseSameAsConsumer = new System.Windows.Forms.RadioButton();
            this.Chk_SectionType = new System.Windows.Forms.CheckBox();
            this.Lbl_SectionTypeOH = new System.Windows.Forms.TextBox();
            this.Lbl_SectionTypeUG = new System.Windows.Forms.TextBox();
            this.Txt_SectionTypeOH = new System.Windows.Forms.TextBox();
            this.Txt_SectionTypeUG = new System.Windows.Forms.TextBox();
            this.Lbl_SectionTypeCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_TrueFalse = new System.Windows.Forms.CheckBox();
            this.Lbl_TrueFalseCheckbox = new System.Windows.Forms.RichTextBox();
            this.Lbl_TrueFalse_True = new System.Windows.Forms.TextBox();
            this.Lbl_TrueFalse_False = new System.Windows.Forms.TextBox();
            this.Txt_TrueFalse_True = new System.Windows.Forms.TextBox();
            this.Txt_TrueFalse_False = new System.Windows.Forms.TextBox();
            this.Lbl_ConTypeCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_ConType = new System.Windows.Forms.CheckBox();
            this.Lbl_ConType_Residential = new System.Windows.Forms.TextBox();
            this.Txt_ConType_Residential = new System.Windows.Forms.TextBox();
            this.Txt_ConType_SmallCommercial = new System.Windows.Forms.TextBox();
            this.Txt_ConType_LargeCommercial = new System.Windows.Forms.TextBox();
            this.Txt_ConType_LargePower = new System.Windows.Forms.TextBox();
            this.Txt_ConType_MotorLoad = new System.Windows.Forms.TextBox();
            this.Lbl_ConType_SmallCommercial = new System.Windows.Forms.TextBox();
            this.Lbl_ConType_LargeCommercial = new System.Windows.Forms.TextBox();
            this.Lbl_ConType_LargePower = new System.Windows.Forms.TextBox();
            this.Lbl_ConType_MotorLoad = new System.Windows.Forms.TextBox();
            this.GB_DomainLayout = new System.Windows.Forms.GroupBox();
            this.GB_TrueFalseLayout = new System.Windows.Forms.GroupBox();
            this.GB_SectionTypeLayout = new System.Windows.Forms.GroupBox();
            this.GB_ConTypeLayout = new System.Windows.Forms.GroupBox();
            this.GB_SameAsCondLayout = new System.Windows.Forms.GroupBox();
            this.GB_PhaseSameAsConLayout = new System.Windows.Forms.GroupBox();
            this.GB_WyeDeltaLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_WyeDeltaCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_WyeDelta = new System.Windows.Forms.CheckBox();
            this.Txt_WyeDeltaWye = new System.Windows.Forms.TextBox();
            this.Lbl_WyeDeltaDelta = new System.Windows.Forms.TextBox();
            this.Txt_WyeDeltaDelta = new System.Windows.Forms.TextBox();
            this.Lbl_WyeDeltaWye = new System.Windows.Forms.TextBox();
            this.GB_RegCodeLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_RegCodeCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_RegCode = new System.Windows.Forms.CheckBox();
            this.Txt_RegCodeRegulated = new System.Windows.Forms.TextBox();
            this.Lbl_RegCodeUnregulated = new System.Windows.Forms.TextBox();
            this.Txt_RegCodeUnregulated = new System.Windows.Forms.TextBox();
            this.Lbl_RegCodeRegulated = new System.Windows.Forms.TextBox();
            this.GB_LoadLocationLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_LoadLocationSourceEnd = new System.Windows.Forms.TextBox();
            this.Txt_LoadLocationSourceEnd = new System.Windows.Forms.TextBox();
            this.Lbl_LoadLocationCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_LoadLocation = new System.Windows.Forms.CheckBox();
            this.Txt_LoadLocationUniform = new System.Windows.Forms.TextBox();
            this.Lbl_LoadLocationLoadEnd = new System.Windows.Forms.TextBox();
            this.Txt_LoadLocationLoadEnd = new System.Windows.Forms.TextBox();
            this.Lbl_LoadLocationUniform = new System.Windows.Forms.TextBox();
            this.GB_LoadInterruptLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_LoadInterruptNonInterruptible = new System.Windows.Forms.TextBox();
            this.Txt_LoadInterruptNonInterruptible = new System.Windows.Forms.TextBox();
            this.Lbl_LoadInterruptCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_LoadInterrupt = new System.Windows.Forms.CheckBox();
            this.Txt_LoadInterruptGeneral = new System.Windows.Forms.TextBox();
            this.Lbl_LoadInterruptInterruptible = new System.Windows.Forms.TextBox();
            this.Txt_LoadInterruptInterruptible = new System.Windows.Forms.TextBox();
            this.Lbl_LoadInterruptGeneral = new System.Windows.Forms.TextBox();
            this.GB_Reg1ph3phLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_Reg1ph3phCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_Reg1ph3ph = new System.Windows.Forms.CheckBox();
            this.Txt_Reg1ph3ph1ph = new System.Windows.Forms.TextBox();
            this.Lbl_Reg1ph3ph3ph = new System.Windows.Forms.TextBox();
            this.Txt_Reg1ph3ph3ph = new System.Windows.Forms.TextBox();
            this.Lbl_Reg1ph3ph1ph = new System.Windows.Forms.TextBox();
            this.GB_RegControlLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_RegControlCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_RegControl = new System.Windows.Forms.CheckBox();
            this.Txt_RegControlIndependent = new System.Windows.Forms.TextBox();
            this.Txt_RegControlAPhase = new System.Windows.Forms.TextBox();
            this.Txt_RegControlBPhase = new System.Windows.Forms.TextBox();
            this.Txt_RegControlCPhase = new System.Windows.Forms.TextBox();
            this.Lbl_RegControlIndependent = new System.Windows.Forms.TextBox();
            this.Lbl_RegControlAPhase = new System.Windows.Forms.TextBox();
            this.Lbl_RegControlBPhase = new System.Windows.Forms.TextBox();
            this.Lbl_RegControlCPhase = new System.Windows.Forms.TextBox();
            this.GB_CapSwitchStatusLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_CapSwitchStatusCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_CapSwitchStatus = new System.Windows.Forms.CheckBox();
            this.Txt_CapSwitchStatusDisconnected = new System.Windows.Forms.TextBox();
            this.Txt_CapSwitchStatusOn = new System.Windows.Forms.TextBox();
            this.Txt_CapSwitchStatusOff = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchStatusDisconnected = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchStatusOn = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchStatusOff = new System.Windows.Forms.TextBox();
            this.GB_CapSwitchTypeLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_CapSwitchTypeCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_CapSwitchType = new System.Windows.Forms.CheckBox();
            this.Txt_CapSwitchTypeManual = new System.Windows.Forms.TextBox();
            this.Txt_CapSwitchTypeVoltage = new System.Windows.Forms.TextBox();
            this.Txt_CapSwitchTypeCurrent = new System.Windows.Forms.TextBox();
            this.Txt_CapSwitchTypeReactiveAmps = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchTypeManual = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchTypeVoltage = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchTypeCurrent = new System.Windows.Forms.TextBox();
            this.Lbl_CapSwitchTypeReactiveAmps = new System.Windows.Forms.TextBox();
            this.GB_CapConnectionLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_CapConnectionCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_CapConnection = new System.Windows.Forms.CheckBox();
            this.Txt_CapConnectionShuntWye = new System.Windows.Forms.TextBox();
            this.Txt_CapConnectionShuntDelta = new System.Windows.Forms.TextBox();
            this.Txt_CapConnectionShuntSameAsParent = new System.Windows.Forms.TextBox();
            this.Txt_CapConnectionSeries = new System.Windows.Forms.TextBox();
            this.Lbl_CapConnectionShuntWye = new System.Windows.Forms.TextBox();
            this.Lbl_CapConnectionShuntDelta = new System.Windows.Forms.TextBox();
            this.Lbl_CapConnectionShuntSameAsParent = new System.Windows.Forms.TextBox();
            this.Lbl_CapConnectionSeries = new System.Windows.Forms.TextBox();
            this.GB_SwStatusLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_SwStatusCheckbox = new System.Windows.Forms.RichTextBox();
            this.Chk_SwStatus = new System.Windows.Forms.CheckBox();
            this.Txt_SwStatusOpen = new System.Windows.Forms.TextBox();
            this.Txt_SwStatusClosed = new System.Windows.Forms.TextBox();
            this.Txt_SwStatusLooped = new System.Windows.Forms.TextBox();
            this.Lbl_SwStatusOpen = new System.Windows.Forms.TextBox();
            this.Lbl_SwStatusClosed = new System.Windows.Forms.TextBox();
            this.Lbl_SwStatusLooped = new System.Windows.Forms.TextBox();
            this.GB_PhaseSameAsDescLayout = new System.Windows.Forms.GroupBox();
            this.Txt_PhaseSameAsDescription = new System.Windows.Forms.RichTextBox();
            this.RB_PhaseSameAsDescription = new System.Windows.Forms.RadioButton();
            this.GB_PhaseSameAsUplineLayout = new System.Windows.Forms.GroupBox();
            this.Txt_PhaseSameAsUpline = new System.Windows.Forms.RichTextBox();
            this.RB_PhaseSameAsUpline = new System.Windows.Forms.RadioButton();
            this.GB_LCPFieldLayout = new System.Windows.Forms.GroupBox();
            this.Lbl_LCPNameCheckbox = new System.Windows.Forms.RichTextBox();
            this.Lbl_LCPField = new System.Windows.Forms.TextBox();
            this.Chk_LCPField = new System.Windows.Forms.CheckBox();
            this.CB_LCPField = new System.Windows.Forms.ComboBox();
            this.GB_PhaseSameAsUplineForDeviceLayout = new System.Windows.Forms.GroupBox();
            this.Txt_PhaseSameAsUplineForDevice = new System.Windows.Forms.RichTextBox();
            this.RB_PhaseSameAsUplineForDevice = new System.Windows.Forms.RadioButton();
            this.GB_DomainLayout.SuspendLayout();
            this.GB_TrueFalseLayout.SuspendLayout();
            this.GB_SectionTypeLayout.SuspendLayout();
            this.GB_ConTypeLayout.SuspendLayout();
            this.GB_SameAsCondLayout.SuspendLayout();
            this.GB_PhaseSameAsConLayout.SuspendLayout();
            this.GB_WyeDeltaLayout.SuspendLayout();
            this.GB_RegCodeLayout.SuspendLayout();
            this.GB_LoadLocationLayout.SuspendLayout();
            this.GB_LoadInterruptLayout.SuspendLayout();
            this.GB_Reg1ph3phLayout.SuspendLayout();
            this.GB_RegControlLayout.SuspendLayout();
            this.GB_CapSwitchStatusLayout.SuspendLayout();
            this.GB_CapSwitchTypeLayout.SuspendLayout();
            this.GB_CapConnectionLayout.SuspendLayout();
            this.GB_SwStatusLayout.SuspendLayout();
            this.GB_PhaseSameAsDescLayout.SuspendLayout();
            this.GB_PhaseSameAsUplineLayout.SuspendLayout();
            this.GB_LCPFieldLayout.SuspendLayout();
            this.GB_PhaseSameAsUplineForDeviceLayout.SuspendLayout();
            this.SuspendLayout();
            // 
            // RichTextBox1
            // 
            this.RichTextBox1.BackColor = System.Drawing.SystemColors.Control;
            this.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.RichTextBox1.Location = new System.Drawing.Point(4, 6);
            this.RichTextBox1.Name = "RichTextBox1";
            this.RichTextBox1.ReadOnly = true;
            this.RichTextBox1.Size = new System.Drawing.Size(410, 156);
            this.RichTextBox1.TabIndex = 0;
            this.RichTextBox1.Text = "";
            // 
            // ListBox1
            // 
            this.ListBox1.FormattingEnabled = true;
            this.ListBox1.Location = new System.Drawing.Point(31, 174);
            this.ListBox1.Name = "ListBox1";
            this.ListBox1.Size = new System.Drawing.Size(362, 225);
            this.ListBox1.TabIndex = 1;
            this.ListBox1.SelectedValueChanged += new System.EventHandler(this.ListBox1_SelectedValueChanged);
            // 
            // BtnSelect
            // 
            this.BtnSelect.Location = new System.Drawing.Point(345, 606);
            this.BtnSelect.Name = "BtnSelect";
            this.BtnSelect.Size = new System.Drawing.Size(61, 23);
            this.BtnSelect.TabIndex = 2;
            this.BtnSelect.Text = "Select";
            this.BtnSelect.UseVisualStyleBackColor = true;
            this.BtnSelect.Click += new System.EventHandler(this.BtnSelect_Click);
            // 
            // BtnCancel
            // 
            this.BtnCancel.Location = new System.Drawing.Point(278, 606);
            this.BtnCancel.Name = "BtnCancel";
            this.BtnCancel.Size = new System.Drawing.Size(61, 23);
            this.BtnCancel.TabIndex = 3;
            this.BtnCancel.Text = "Cancel";
            this.BtnCancel.UseVisualStyleBackColor = true;
            this.BtnCancel.Click += new System.EventHandler(this.BtnCancel_Click);
            // 
            // RB_SameAs
            // 
            this.RB_SameAs.AutoSize = true;
            this.RB_SameAs.Enabled = false;
            this.RB_SameAs.Location = new System.Drawing.Point(6, 11);
            this.RB_SameAs.Name = "RB_SameAs";
            this.RB_SameAs.Size = new System.Drawing.Size(14, 13);
            this.RB_SameAs.TabIndex = 4;
            this.RB_SameAs.TabStop = true;
            this.RB_SameAs.UseVisualStyleBackColor = true;
            this.RB_SameAs.CheckedChanged += new System.EventHandler(this.RB_SameAs_CheckedChanged);
            // 
            // RB_PickValue
            // 
            this.RB_PickValue.AutoSize = true;
            this.RB_PickValue.Enabled = false;
            this.RB_PickValue.Location = new System.Drawing.Point(10, 231);
            this.RB_PickValue.Name = "RB_PickValue";
            this.RB_PickValue.Size = new System.Drawing.Size(14, 13);
            this.RB_PickValue.TabIndex = 5;
            this.RB_PickValue.TabStop = true;
            this.RB_PickValue.UseVisualStyleBackColor = true;
            this.RB_PickValue.Visible = false;
            this.RB_PickValue.CheckedChanged += new System.EventHandler(this.RB_PickValue_CheckedChanged);
            // 
            // Txt_SameAsCond
            // 
            this.Txt_SameAsCond.BackColor = System.Drawing.SystemColors.Control;
            this.Txt_SameAsCond.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Txt_SameAsCond.Location = new System.Drawing.Point(27, 11);
            this.Txt_SameAsCond.Name = "Txt_SameAsCond";
            this.Txt_SameAsCond.Size = new System.Drawing.Size(374, 40);
            this.Txt_SameAsCond.TabIndex = 7;
            this.Txt_SameAsCond.Text = "Click on this Radio Button and then press Select if you want the conductor descri" +
    "ption for this phase to be populated based on the Section Phase Configuration a" +
    "nd the Conductor Description, Ph-A.";
            // 
            // CB_DomainName
            // 
            this.CB_DomainName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_DomainName.Enabled = false;
            this.CB_DomainName.FormattingEnabled = true;
            this.CB_DomainName.Location = new System.Drawing.Point(97, 80);
            this.CB_DomainName.Name = "CB_DomainName";
            this.CB_DomainName.Size = new System.Drawing.Size(292, 21);
            this.CB_DomainName.TabIndex = 8;
            this.CB_DomainName.SelectedValueChanged += new System.EventHandler(this.CB_DomainName_SelectedValueChanged);
            // 
            // CB_DomainValue
            // 
            this.CB_DomainValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_DomainValue.Enabled = false;
            this.CB_DomainValue.FormattingEnabled = true;
            this.CB_DomainValue.Location = new System.Drawing.Point(97, 138);
            this.CB_DomainValue.Name = "CB_DomainValue";
            this.CB_DomainValue.Size = new System.Drawing.Size(238, 21);
            this.CB_DomainValue.TabIndex = 9;
            // 
            // Chk_Domain
            // 
            this.Chk_Domain.AutoSize = true;
            this.Chk_Domain.Enabled = false;
            this.Chk_Domain.Location = new System.Drawing.Point(6, 10);
            this.Chk_Domain.Name = "Chk_Domain";
            this.Chk_Domain.Size = new System.Drawing.Size(15, 14);
            this.Chk_Domain.TabIndex = 10;
            this.Chk_Domain.UseVisualStyleBackColor = true;
            this.Chk_Domain.CheckedChanged += new System.EventHandler(this.Chk_Domain_CheckedChanged);
            // 
            // Lbl_DomainName
            // 
            this.Lbl_DomainName.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_DomainName.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_DomainName.Location = new System.Drawing.Point(26, 84);
            this.Lbl_DomainName.Name = "Lbl_DomainName";
            this.Lbl_DomainName.Size = new System.Drawing.Size(62, 13);
            this.Lbl_DomainName.TabIndex = 11;
            this.Lbl_DomainName.Text = "Field Name:";
            // 
            // Lbl_DomainValue
            // 
            this.Lbl_DomainValue.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_DomainValue.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_DomainValue.Location = new System.Drawing.Point(26, 141);
            this.Lbl_DomainValue.Name = "Lbl_DomainValue";
            this.Lbl_DomainValue.Size = new System.Drawing.Size(70, 13);
            this.Lbl_DomainValue.TabIndex = 12;
            this.Lbl_DomainValue.Text = "Coded Value:";
            // 
            // Lbl_DomainCheckbox
            // 
            this.Lbl_DomainCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_DomainCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_DomainCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_DomainCheckbox.Name = "Lbl_DomainCheckbox";
            this.Lbl_DomainCheckbox.Size = new System.Drawing.Size(375, 55);
            this.Lbl_DomainCheckbox.TabIndex = 13;
            this.Lbl_DomainCheckbox.Text = "Check the box and fill in the coded value, used in the selected field above, that" +
    " will be used for this conversion.  Press Select when complete.";
            // 
            // Lbl_DomainDescription
            // 
            this.Lbl_DomainDescription.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_DomainDescription.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_DomainDescription.Location = new System.Drawing.Point(27, 156);
            this.Lbl_DomainDescription.Name = "Lbl_DomainDescription";
            this.Lbl_DomainDescription.Size = new System.Drawing.Size(70, 13);
            this.Lbl_DomainDescription.TabIndex = 14;
            this.Lbl_DomainDescription.Text = "(Description)";
            // 
            // Txt_PhaseSameAsConsumer
            // 
            this.Txt_PhaseSameAsConsumer.BackColor = System.Drawing.SystemColors.Control;
            this.Txt_PhaseSameAsConsumer.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Txt_PhaseSameAsConsumer.Location = new System.Drawing.Point(27, 11);
            this.Txt_PhaseSameAsConsumer.Name = "Txt_PhaseSameAsConsumer";
            this.Txt_PhaseSameAsConsumer.Size = new System.Drawing.Size(374, 40);
            this.Txt_PhaseSameAsConsumer.TabIndex = 15;
            this.Txt_PhaseSameAsConsumer.Text = "Click on this Radio Button and then press Select if you want the Phase Configurat" +
    "ion to be populated based on the Phase Configuration of the Consumer.";
            // 
            // RB_PhaseSameAsConsumer
            // 
            this.RB_PhaseSameAsConsumer.AutoSize = true;
            this.RB_PhaseSameAsConsumer.Enabled = false;
            this.RB_PhaseSameAsConsumer.Location = new System.Drawing.Point(6, 11);
            this.RB_PhaseSameAsConsumer.Name = "RB_PhaseSameAsConsumer";
            this.RB_PhaseSameAsConsumer.Size = new System.Drawing.Size(14, 13);
            this.RB_PhaseSameAsConsumer.TabIndex = 16;
            this.RB_PhaseSameAsConsumer.TabStop = true;
            this.RB_PhaseSameAsConsumer.UseVisualStyleBackColor = true;
            this.RB_PhaseSameAsConsumer.CheckedChanged += new System.EventHandler(this.RB_PhaseSameAsConsumer_CheckedChanged);
            // 
            // Chk_SectionType
            // 
            this.Chk_SectionType.AutoSize = true;
            this.Chk_SectionType.Enabled = false;
            this.Chk_SectionType.Location = new System.Drawing.Point(6, 10);
            this.Chk_SectionType.Name = "Chk_SectionType";
            this.Chk_SectionType.Size = new System.Drawing.Size(15, 14);
            this.Chk_SectionType.TabIndex = 17;
            this.Chk_SectionType.UseVisualStyleBackColor = true;
            this.Chk_SectionType.CheckedChanged += new System.EventHandler(this.Chk_SectionType_CheckedChanged);
            // 
            // Lbl_SectionTypeOH
            // 
            this.Lbl_SectionTypeOH.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SectionTypeOH.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SectionTypeOH.Location = new System.Drawing.Point(26, 95);
            this.Lbl_SectionTypeOH.Name = "Lbl_SectionTypeOH";
            this.Lbl_SectionTypeOH.Size = new System.Drawing.Size(62, 13);
            this.Lbl_SectionTypeOH.TabIndex = 18;
            this.Lbl_SectionTypeOH.Text = "Overhead:";
            // 
            // Lbl_SectionTypeUG
            // 
            this.Lbl_SectionTypeUG.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SectionTypeUG.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SectionTypeUG.Location = new System.Drawing.Point(26, 131);
            this.Lbl_SectionTypeUG.Name = "Lbl_SectionTypeUG";
            this.Lbl_SectionTypeUG.Size = new System.Drawing.Size(70, 13);
            this.Lbl_SectionTypeUG.TabIndex = 19;
            this.Lbl_SectionTypeUG.Text = "Underground:";
            // 
            // Txt_SectionTypeOH
            // 
            this.Txt_SectionTypeOH.Enabled = false;
            this.Txt_SectionTypeOH.Location = new System.Drawing.Point(97, 92);
            this.Txt_SectionTypeOH.Name = "Txt_SectionTypeOH";
            this.Txt_SectionTypeOH.Size = new System.Drawing.Size(238, 20);
            this.Txt_SectionTypeOH.TabIndex = 20;
            // 
            // Txt_SectionTypeUG
            // 
            this.Txt_SectionTypeUG.Enabled = false;
            this.Txt_SectionTypeUG.Location = new System.Drawing.Point(97, 128);
            this.Txt_SectionTypeUG.Name = "Txt_SectionTypeUG";
            this.Txt_SectionTypeUG.Size = new System.Drawing.Size(238, 20);
            this.Txt_SectionTypeUG.TabIndex = 21;
            // 
            // Lbl_SectionTypeCheckbox
            // 
            this.Lbl_SectionTypeCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SectionTypeCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SectionTypeCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_SectionTypeCheckbox.Name = "Lbl_SectionTypeCheckbox";
            this.Lbl_SectionTypeCheckbox.Size = new System.Drawing.Size(375, 68);
            this.Lbl_SectionTypeCheckbox.TabIndex = 22;
            this.Lbl_SectionTypeCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote an overhead or an underground line.  Separate multiple v" +
    "alues with a comma.  Press Select when complete";
            // 
            // Chk_TrueFalse
            // 
            this.Chk_TrueFalse.AutoSize = true;
            this.Chk_TrueFalse.Enabled = false;
            this.Chk_TrueFalse.Location = new System.Drawing.Point(6, 10);
            this.Chk_TrueFalse.Name = "Chk_TrueFalse";
            this.Chk_TrueFalse.Size = new System.Drawing.Size(15, 14);
            this.Chk_TrueFalse.TabIndex = 23;
            this.Chk_TrueFalse.UseVisualStyleBackColor = true;
            this.Chk_TrueFalse.CheckedChanged += new System.EventHandler(this.Chk_TrueFalse_CheckedChanged);
            // 
            // Lbl_TrueFalseCheckbox
            // 
            this.Lbl_TrueFalseCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_TrueFalseCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_TrueFalseCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_TrueFalseCheckbox.Name = "Lbl_TrueFalseCheckbox";
            this.Lbl_TrueFalseCheckbox.Size = new System.Drawing.Size(375, 55);
            this.Lbl_TrueFalseCheckbox.TabIndex = 24;
            this.Lbl_TrueFalseCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote True or False.  Separate multiple values with a comma.  " +
    "Press Select when complete.";
            // 
            // Lbl_TrueFalse_True
            // 
            this.Lbl_TrueFalse_True.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_TrueFalse_True.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_TrueFalse_True.Location = new System.Drawing.Point(26, 85);
            this.Lbl_TrueFalse_True.Name = "Lbl_TrueFalse_True";
            this.Lbl_TrueFalse_True.Size = new System.Drawing.Size(62, 13);
            this.Lbl_TrueFalse_True.TabIndex = 25;
            this.Lbl_TrueFalse_True.Text = "True (Yes):";
            // 
            // Lbl_TrueFalse_False
            // 
            this.Lbl_TrueFalse_False.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_TrueFalse_False.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_TrueFalse_False.Location = new System.Drawing.Point(26, 121);
            this.Lbl_TrueFalse_False.Name = "Lbl_TrueFalse_False";
            this.Lbl_TrueFalse_False.Size = new System.Drawing.Size(62, 13);
            this.Lbl_TrueFalse_False.TabIndex = 26;
            this.Lbl_TrueFalse_False.Text = "False (No):";
            // 
            // Txt_TrueFalse_True
            // 
            this.Txt_TrueFalse_True.Enabled = false;
            this.Txt_TrueFalse_True.Location = new System.Drawing.Point(97, 82);
            this.Txt_TrueFalse_True.Name = "Txt_TrueFalse_True";
            this.Txt_TrueFalse_True.Size = new System.Drawing.Size(238, 20);
            this.Txt_TrueFalse_True.TabIndex = 27;
            // 
            // Txt_TrueFalse_False
            // 
            this.Txt_TrueFalse_False.Enabled = false;
            this.Txt_TrueFalse_False.Location = new System.Drawing.Point(97, 118);
            this.Txt_TrueFalse_False.Name = "Txt_TrueFalse_False";
            this.Txt_TrueFalse_False.Size = new System.Drawing.Size(238, 20);
            this.Txt_TrueFalse_False.TabIndex = 28;
            // 
            // Lbl_ConTypeCheckbox
            // 
            this.Lbl_ConTypeCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConTypeCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConTypeCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_ConTypeCheckbox.Name = "Lbl_ConTypeCheckbox";
            this.Lbl_ConTypeCheckbox.Size = new System.Drawing.Size(375, 55);
            this.Lbl_ConTypeCheckbox.TabIndex = 29;
            this.Lbl_ConTypeCheckbox.Text = "Check the box and fill in the values (coded values if applicable), used in the s" +
    "elected field above, that denote the Consumer Type.  Separate multiple values w" +
    "ith a comma.  Press Select when complete.";
            // 
            // Chk_ConType
            // 
            this.Chk_ConType.AutoSize = true;
            this.Chk_ConType.Enabled = false;
            this.Chk_ConType.Location = new System.Drawing.Point(6, 10);
            this.Chk_ConType.Name = "Chk_ConType";
            this.Chk_ConType.Size = new System.Drawing.Size(15, 14);
            this.Chk_ConType.TabIndex = 30;
            this.Chk_ConType.UseVisualStyleBackColor = true;
            this.Chk_ConType.CheckedChanged += new System.EventHandler(this.Chk_ConType_CheckedChanged);
            // 
            // Lbl_ConType_Residential
            // 
            this.Lbl_ConType_Residential.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConType_Residential.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConType_Residential.Location = new System.Drawing.Point(27, 70);
            this.Lbl_ConType_Residential.Name = "Lbl_ConType_Residential";
            this.Lbl_ConType_Residential.Size = new System.Drawing.Size(87, 13);
            this.Lbl_ConType_Residential.TabIndex = 31;
            this.Lbl_ConType_Residential.Text = "Residential:";
            // 
            // Txt_ConType_Residential
            // 
            this.Txt_ConType_Residential.Enabled = false;
            this.Txt_ConType_Residential.Location = new System.Drawing.Point(120, 67);
            this.Txt_ConType_Residential.Name = "Txt_ConType_Residential";
            this.Txt_ConType_Residential.Size = new System.Drawing.Size(269, 20);
            this.Txt_ConType_Residential.TabIndex = 32;
            // 
            // Txt_ConType_SmallCommercial
            // 
            this.Txt_ConType_SmallCommercial.Enabled = false;
            this.Txt_ConType_SmallCommercial.Location = new System.Drawing.Point(120, 93);
            this.Txt_ConType_SmallCommercial.Name = "Txt_ConType_SmallCommercial";
            this.Txt_ConType_SmallCommercial.Size = new System.Drawing.Size(269, 20);
            this.Txt_ConType_SmallCommercial.TabIndex = 33;
            // 
            // Txt_ConType_LargeCommercial
            // 
            this.Txt_ConType_LargeCommercial.Enabled = false;
            this.Txt_ConType_LargeCommercial.Location = new System.Drawing.Point(120, 119);
            this.Txt_ConType_LargeCommercial.Name = "Txt_ConType_LargeCommercial";
            this.Txt_ConType_LargeCommercial.Size = new System.Drawing.Size(269, 20);
            this.Txt_ConType_LargeCommercial.TabIndex = 34;
            // 
            // Txt_ConType_LargePower
            // 
            this.Txt_ConType_LargePower.Enabled = false;
            this.Txt_ConType_LargePower.Location = new System.Drawing.Point(120, 145);
            this.Txt_ConType_LargePower.Name = "Txt_ConType_LargePower";
            this.Txt_ConType_LargePower.Size = new System.Drawing.Size(269, 20);
            this.Txt_ConType_LargePower.TabIndex = 35;
            // 
            // Txt_ConType_MotorLoad
            // 
            this.Txt_ConType_MotorLoad.Enabled = false;
            this.Txt_ConType_MotorLoad.Location = new System.Drawing.Point(120, 171);
            this.Txt_ConType_MotorLoad.Name = "Txt_ConType_MotorLoad";
            this.Txt_ConType_MotorLoad.Size = new System.Drawing.Size(269, 20);
            this.Txt_ConType_MotorLoad.TabIndex = 36;
            // 
            // Lbl_ConType_SmallCommercial
            // 
            this.Lbl_ConType_SmallCommercial.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConType_SmallCommercial.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConType_SmallCommercial.Location = new System.Drawing.Point(27, 96);
            this.Lbl_ConType_SmallCommercial.Name = "Lbl_ConType_SmallCommercial";
            this.Lbl_ConType_SmallCommercial.Size = new System.Drawing.Size(87, 13);
            this.Lbl_ConType_SmallCommercial.TabIndex = 37;
            this.Lbl_ConType_SmallCommercial.Text = "Small Commercial:";
            // 
            // Lbl_ConType_LargeCommercial
            // 
            this.Lbl_ConType_LargeCommercial.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConType_LargeCommercial.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConType_LargeCommercial.Location = new System.Drawing.Point(27, 122);
            this.Lbl_ConType_LargeCommercial.Name = "Lbl_ConType_LargeCommercial";
            this.Lbl_ConType_LargeCommercial.Size = new System.Drawing.Size(87, 13);
            this.Lbl_ConType_LargeCommercial.TabIndex = 38;
            this.Lbl_ConType_LargeCommercial.Text = "Large Commercial:";
            // 
            // Lbl_ConType_LargePower
            // 
            this.Lbl_ConType_LargePower.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConType_LargePower.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConType_LargePower.Location = new System.Drawing.Point(27, 148);
            this.Lbl_ConType_LargePower.Name = "Lbl_ConType_LargePower";
            this.Lbl_ConType_LargePower.Size = new System.Drawing.Size(87, 13);
            this.Lbl_ConType_LargePower.TabIndex = 39;
            this.Lbl_ConType_LargePower.Text = "Large Power:";
            // 
            // Lbl_ConType_MotorLoad
            // 
            this.Lbl_ConType_MotorLoad.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_ConType_MotorLoad.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_ConType_MotorLoad.Location = new System.Drawing.Point(27, 174);
            this.Lbl_ConType_MotorLoad.Name = "Lbl_ConType_MotorLoad";
            this.Lbl_ConType_MotorLoad.Size = new System.Drawing.Size(87, 13);
            this.Lbl_ConType_MotorLoad.TabIndex = 40;
            this.Lbl_ConType_MotorLoad.Text = "Motor Load:";
            // 
            // GB_DomainLayout
            // 
            this.GB_DomainLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_DomainLayout.Controls.Add(this.Lbl_DomainCheckbox);
            this.GB_DomainLayout.Controls.Add(this.Lbl_DomainDescription);
            this.GB_DomainLayout.Controls.Add(this.Lbl_DomainName);
            this.GB_DomainLayout.Controls.Add(this.Lbl_DomainValue);
            this.GB_DomainLayout.Controls.Add(this.Chk_Domain);
            this.GB_DomainLayout.Controls.Add(this.CB_DomainValue);
            this.GB_DomainLayout.Controls.Add(this.CB_DomainName);
            this.GB_DomainLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_DomainLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_DomainLayout.Name = "GB_DomainLayout";
            this.GB_DomainLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_DomainLayout.TabIndex = 41;
            this.GB_DomainLayout.TabStop = false;
            this.GB_DomainLayout.Visible = false;
            // 
            // GB_TrueFalseLayout
            // 
            this.GB_TrueFalseLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_TrueFalseLayout.Controls.Add(this.Lbl_TrueFalseCheckbox);
            this.GB_TrueFalseLayout.Controls.Add(this.Chk_TrueFalse);
            this.GB_TrueFalseLayout.Controls.Add(this.Txt_TrueFalse_True);
            this.GB_TrueFalseLayout.Controls.Add(this.Lbl_TrueFalse_True);
            this.GB_TrueFalseLayout.Controls.Add(this.Lbl_TrueFalse_False);
            this.GB_TrueFalseLayout.Controls.Add(this.Txt_TrueFalse_False);
            this.GB_TrueFalseLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_TrueFalseLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_TrueFalseLayout.Name = "GB_TrueFalseLayout";
            this.GB_TrueFalseLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_TrueFalseLayout.TabIndex = 42;
            this.GB_TrueFalseLayout.TabStop = false;
            this.GB_TrueFalseLayout.Visible = false;
            // 
            // GB_SectionTypeLayout
            // 
            this.GB_SectionTypeLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_SectionTypeLayout.Controls.Add(this.Lbl_SectionTypeCheckbox);
            this.GB_SectionTypeLayout.Controls.Add(this.Chk_SectionType);
            this.GB_SectionTypeLayout.Controls.Add(this.Txt_SectionTypeOH);
            this.GB_SectionTypeLayout.Controls.Add(this.Lbl_SectionTypeUG);
            this.GB_SectionTypeLayout.Controls.Add(this.Txt_SectionTypeUG);
            this.GB_SectionTypeLayout.Controls.Add(this.Lbl_SectionTypeOH);
            this.GB_SectionTypeLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_SectionTypeLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_SectionTypeLayout.Name = "GB_SectionTypeLayout";
            this.GB_SectionTypeLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_SectionTypeLayout.TabIndex = 43;
            this.GB_SectionTypeLayout.TabStop = false;
            this.GB_SectionTypeLayout.Visible = false;
            // 
            // GB_ConTypeLayout
            // 
            this.GB_ConTypeLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConTypeCheckbox);
            this.GB_ConTypeLayout.Controls.Add(this.Txt_ConType_Residential);
            this.GB_ConTypeLayout.Controls.Add(this.Chk_ConType);
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConType_Residential);
            this.GB_ConTypeLayout.Controls.Add(this.Txt_ConType_SmallCommercial);
            this.GB_ConTypeLayout.Controls.Add(this.Txt_ConType_LargeCommercial);
            this.GB_ConTypeLayout.Controls.Add(this.Txt_ConType_LargePower);
            this.GB_ConTypeLayout.Controls.Add(this.Txt_ConType_MotorLoad);
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConType_SmallCommercial);
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConType_LargeCommercial);
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConType_LargePower);
            this.GB_ConTypeLayout.Controls.Add(this.Lbl_ConType_MotorLoad);
            this.GB_ConTypeLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_ConTypeLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_ConTypeLayout.Name = "GB_ConTypeLayout";
            this.GB_ConTypeLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_ConTypeLayout.TabIndex = 44;
            this.GB_ConTypeLayout.TabStop = false;
            this.GB_ConTypeLayout.Visible = false;
            // 
            // GB_SameAsCondLayout
            // 
            this.GB_SameAsCondLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_SameAsCondLayout.Controls.Add(this.Txt_SameAsCond);
            this.GB_SameAsCondLayout.Controls.Add(this.RB_SameAs);
            this.GB_SameAsCondLayout.Location = new System.Drawing.Point(4, 166);
            this.GB_SameAsCondLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_SameAsCondLayout.Name = "GB_SameAsCondLayout";
            this.GB_SameAsCondLayout.Size = new System.Drawing.Size(410, 56);
            this.GB_SameAsCondLayout.TabIndex = 45;
            this.GB_SameAsCondLayout.TabStop = false;
            this.GB_SameAsCondLayout.Visible = false;
            // 
            // GB_PhaseSameAsConLayout
            // 
            this.GB_PhaseSameAsConLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_PhaseSameAsConLayout.Controls.Add(this.Txt_PhaseSameAsConsumer);
            this.GB_PhaseSameAsConLayout.Controls.Add(this.RB_PhaseSameAsConsumer);
            this.GB_PhaseSameAsConLayout.Location = new System.Drawing.Point(4, 166);
            this.GB_PhaseSameAsConLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_PhaseSameAsConLayout.Name = "GB_PhaseSameAsConLayout";
            this.GB_PhaseSameAsConLayout.Size = new System.Drawing.Size(410, 56);
            this.GB_PhaseSameAsConLayout.TabIndex = 46;
            this.GB_PhaseSameAsConLayout.TabStop = false;
            this.GB_PhaseSameAsConLayout.Visible = false;
            // 
            // GB_WyeDeltaLayout
            // 
            this.GB_WyeDeltaLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_WyeDeltaLayout.Controls.Add(this.Lbl_WyeDeltaCheckbox);
            this.GB_WyeDeltaLayout.Controls.Add(this.Chk_WyeDelta);
            this.GB_WyeDeltaLayout.Controls.Add(this.Txt_WyeDeltaWye);
            this.GB_WyeDeltaLayout.Controls.Add(this.Lbl_WyeDeltaDelta);
            this.GB_WyeDeltaLayout.Controls.Add(this.Txt_WyeDeltaDelta);
            this.GB_WyeDeltaLayout.Controls.Add(this.Lbl_WyeDeltaWye);
            this.GB_WyeDeltaLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_WyeDeltaLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_WyeDeltaLayout.Name = "GB_WyeDeltaLayout";
            this.GB_WyeDeltaLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_WyeDeltaLayout.TabIndex = 47;
            this.GB_WyeDeltaLayout.TabStop = false;
            this.GB_WyeDeltaLayout.Visible = false;
            // 
            // Lbl_WyeDeltaCheckbox
            // 
            this.Lbl_WyeDeltaCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_WyeDeltaCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_WyeDeltaCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_WyeDeltaCheckbox.Name = "Lbl_WyeDeltaCheckbox";
            this.Lbl_WyeDeltaCheckbox.Size = new System.Drawing.Size(375, 55);
            this.Lbl_WyeDeltaCheckbox.TabIndex = 22;
            this.Lbl_WyeDeltaCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote Wye or Delta.  Separate multiple values with a comma.  P" +
    "ress Select when complete.";
            // 
            // Chk_WyeDelta
            // 
            this.Chk_WyeDelta.AutoSize = true;
            this.Chk_WyeDelta.Enabled = false;
            this.Chk_WyeDelta.Location = new System.Drawing.Point(6, 10);
            this.Chk_WyeDelta.Name = "Chk_WyeDelta";
            this.Chk_WyeDelta.Size = new System.Drawing.Size(15, 14);
            this.Chk_WyeDelta.TabIndex = 17;
            this.Chk_WyeDelta.UseVisualStyleBackColor = true;
            this.Chk_WyeDelta.CheckedChanged += new System.EventHandler(this.Chk_WyeDelta_CheckedChanged);
            // 
            // Txt_WyeDeltaWye
            // 
            this.Txt_WyeDeltaWye.Enabled = false;
            this.Txt_WyeDeltaWye.Location = new System.Drawing.Point(69, 82);
            this.Txt_WyeDeltaWye.Name = "Txt_WyeDeltaWye";
            this.Txt_WyeDeltaWye.Size = new System.Drawing.Size(266, 20);
            this.Txt_WyeDeltaWye.TabIndex = 20;
            // 
            // Lbl_WyeDeltaDelta
            // 
            this.Lbl_WyeDeltaDelta.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_WyeDeltaDelta.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_WyeDeltaDelta.Location = new System.Drawing.Point(26, 121);
            this.Lbl_WyeDeltaDelta.Name = "Lbl_WyeDeltaDelta";
            this.Lbl_WyeDeltaDelta.Size = new System.Drawing.Size(37, 13);
            this.Lbl_WyeDeltaDelta.TabIndex = 19;
            this.Lbl_WyeDeltaDelta.Text = "Delta:";
            // 
            // Txt_WyeDeltaDelta
            // 
            this.Txt_WyeDeltaDelta.Enabled = false;
            this.Txt_WyeDeltaDelta.Location = new System.Drawing.Point(69, 118);
            this.Txt_WyeDeltaDelta.Name = "Txt_WyeDeltaDelta";
            this.Txt_WyeDeltaDelta.Size = new System.Drawing.Size(266, 20);
            this.Txt_WyeDeltaDelta.TabIndex = 21;
            // 
            // Lbl_WyeDeltaWye
            // 
            this.Lbl_WyeDeltaWye.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_WyeDeltaWye.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_WyeDeltaWye.Location = new System.Drawing.Point(26, 85);
            this.Lbl_WyeDeltaWye.Name = "Lbl_WyeDeltaWye";
            this.Lbl_WyeDeltaWye.Size = new System.Drawing.Size(62, 13);
            this.Lbl_WyeDeltaWye.TabIndex = 18;
            this.Lbl_WyeDeltaWye.Text = "Wye:";
            // 
            // GB_RegCodeLayout
            // 
            this.GB_RegCodeLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_RegCodeLayout.Controls.Add(this.Lbl_RegCodeCheckbox);
            this.GB_RegCodeLayout.Controls.Add(this.Chk_RegCode);
            this.GB_RegCodeLayout.Controls.Add(this.Txt_RegCodeRegulated);
            this.GB_RegCodeLayout.Controls.Add(this.Lbl_RegCodeUnregulated);
            this.GB_RegCodeLayout.Controls.Add(this.Txt_RegCodeUnregulated);
            this.GB_RegCodeLayout.Controls.Add(this.Lbl_RegCodeRegulated);
            this.GB_RegCodeLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_RegCodeLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_RegCodeLayout.Name = "GB_RegCodeLayout";
            this.GB_RegCodeLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_RegCodeLayout.TabIndex = 48;
            this.GB_RegCodeLayout.TabStop = false;
            this.GB_RegCodeLayout.Visible = false;
            // 
            // Lbl_RegCodeCheckbox
            // 
            this.Lbl_RegCodeCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegCodeCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegCodeCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_RegCodeCheckbox.Name = "Lbl_RegCodeCheckbox";
            this.Lbl_RegCodeCheckbox.Size = new System.Drawing.Size(375, 69);
            this.Lbl_RegCodeCheckbox.TabIndex = 22;
            this.Lbl_RegCodeCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote Regulated or Unregulated.  This field will be populated " +
    "by regulated and unregulated regulators.  Separate multiple values with a comma" +
    ".  Press Select when complete.";
            // 
            // Chk_RegCode
            // 
            this.Chk_RegCode.AutoSize = true;
            this.Chk_RegCode.Enabled = false;
            this.Chk_RegCode.Location = new System.Drawing.Point(6, 10);
            this.Chk_RegCode.Name = "Chk_RegCode";
            this.Chk_RegCode.Size = new System.Drawing.Size(15, 14);
            this.Chk_RegCode.TabIndex = 17;
            this.Chk_RegCode.UseVisualStyleBackColor = true;
            this.Chk_RegCode.CheckedChanged += new System.EventHandler(this.Chk_RegCode_CheckedChanged);
            // 
            // Txt_RegCodeRegulated
            // 
            this.Txt_RegCodeRegulated.Enabled = false;
            this.Txt_RegCodeRegulated.Location = new System.Drawing.Point(97, 92);
            this.Txt_RegCodeRegulated.Name = "Txt_RegCodeRegulated";
            this.Txt_RegCodeRegulated.Size = new System.Drawing.Size(238, 20);
            this.Txt_RegCodeRegulated.TabIndex = 20;
            // 
            // Lbl_RegCodeUnregulated
            // 
            this.Lbl_RegCodeUnregulated.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegCodeUnregulated.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegCodeUnregulated.Location = new System.Drawing.Point(26, 131);
            this.Lbl_RegCodeUnregulated.Name = "Lbl_RegCodeUnregulated";
            this.Lbl_RegCodeUnregulated.Size = new System.Drawing.Size(70, 13);
            this.Lbl_RegCodeUnregulated.TabIndex = 19;
            this.Lbl_RegCodeUnregulated.Text = "Unregulated:";
            // 
            // Txt_RegCodeUnregulated
            // 
            this.Txt_RegCodeUnregulated.Enabled = false;
            this.Txt_RegCodeUnregulated.Location = new System.Drawing.Point(97, 128);
            this.Txt_RegCodeUnregulated.Name = "Txt_RegCodeUnregulated";
            this.Txt_RegCodeUnregulated.Size = new System.Drawing.Size(238, 20);
            this.Txt_RegCodeUnregulated.TabIndex = 21;
            // 
            // Lbl_RegCodeRegulated
            // 
            this.Lbl_RegCodeRegulated.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegCodeRegulated.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegCodeRegulated.Location = new System.Drawing.Point(26, 95);
            this.Lbl_RegCodeRegulated.Name = "Lbl_RegCodeRegulated";
            this.Lbl_RegCodeRegulated.Size = new System.Drawing.Size(62, 13);
            this.Lbl_RegCodeRegulated.TabIndex = 18;
            this.Lbl_RegCodeRegulated.Text = "Regulated:";
            // 
            // GB_LoadLocationLayout
            // 
            this.GB_LoadLocationLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_LoadLocationLayout.Controls.Add(this.Lbl_LoadLocationSourceEnd);
            this.GB_LoadLocationLayout.Controls.Add(this.Txt_LoadLocationSourceEnd);
            this.GB_LoadLocationLayout.Controls.Add(this.Lbl_LoadLocationCheckbox);
            this.GB_LoadLocationLayout.Controls.Add(this.Chk_LoadLocation);
            this.GB_LoadLocationLayout.Controls.Add(this.Txt_LoadLocationUniform);
            this.GB_LoadLocationLayout.Controls.Add(this.Lbl_LoadLocationLoadEnd);
            this.GB_LoadLocationLayout.Controls.Add(this.Txt_LoadLocationLoadEnd);
            this.GB_LoadLocationLayout.Controls.Add(this.Lbl_LoadLocationUniform);
            this.GB_LoadLocationLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_LoadLocationLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_LoadLocationLayout.Name = "GB_LoadLocationLayout";
            this.GB_LoadLocationLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_LoadLocationLayout.TabIndex = 49;
            this.GB_LoadLocationLayout.TabStop = false;
            this.GB_LoadLocationLayout.Visible = false;
            // 
            // Lbl_LoadLocationSourceEnd
            // 
            this.Lbl_LoadLocationSourceEnd.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadLocationSourceEnd.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadLocationSourceEnd.Location = new System.Drawing.Point(26, 159);
            this.Lbl_LoadLocationSourceEnd.Name = "Lbl_LoadLocationSourceEnd";
            this.Lbl_LoadLocationSourceEnd.Size = new System.Drawing.Size(70, 13);
            this.Lbl_LoadLocationSourceEnd.TabIndex = 23;
            this.Lbl_LoadLocationSourceEnd.Text = "Source End:";
            // 
            // Txt_LoadLocationSourceEnd
            // 
            this.Txt_LoadLocationSourceEnd.Enabled = false;
            this.Txt_LoadLocationSourceEnd.Location = new System.Drawing.Point(97, 156);
            this.Txt_LoadLocationSourceEnd.Name = "Txt_LoadLocationSourceEnd";
            this.Txt_LoadLocationSourceEnd.Size = new System.Drawing.Size(238, 20);
            this.Txt_LoadLocationSourceEnd.TabIndex = 24;
            // 
            // Lbl_LoadLocationCheckbox
            // 
            this.Lbl_LoadLocationCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadLocationCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadLocationCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_LoadLocationCheckbox.Name = "Lbl_LoadLocationCheckbox";
            this.Lbl_LoadLocationCheckbox.Size = new System.Drawing.Size(375, 69);
            this.Lbl_LoadLocationCheckbox.TabIndex = 22;
            this.Lbl_LoadLocationCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the Load Location.  Separate multiple values with a comm" +
    "a.  Press Select when complete.";
            // 
            // Chk_LoadLocation
            // 
            this.Chk_LoadLocation.AutoSize = true;
            this.Chk_LoadLocation.Enabled = false;
            this.Chk_LoadLocation.Location = new System.Drawing.Point(6, 10);
            this.Chk_LoadLocation.Name = "Chk_LoadLocation";
            this.Chk_LoadLocation.Size = new System.Drawing.Size(15, 14);
            this.Chk_LoadLocation.TabIndex = 17;
            this.Chk_LoadLocation.UseVisualStyleBackColor = true;
            this.Chk_LoadLocation.CheckedChanged += new System.EventHandler(this.Chk_LoadLocation_CheckedChanged);
            // 
            // Txt_LoadLocationUniform
            // 
            this.Txt_LoadLocationUniform.Enabled = false;
            this.Txt_LoadLocationUniform.Location = new System.Drawing.Point(97, 87);
            this.Txt_LoadLocationUniform.Name = "Txt_LoadLocationUniform";
            this.Txt_LoadLocationUniform.Size = new System.Drawing.Size(238, 20);
            this.Txt_LoadLocationUniform.TabIndex = 20;
            // 
            // Lbl_LoadLocationLoadEnd
            // 
            this.Lbl_LoadLocationLoadEnd.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadLocationLoadEnd.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadLocationLoadEnd.Location = new System.Drawing.Point(26, 124);
            this.Lbl_LoadLocationLoadEnd.Name = "Lbl_LoadLocationLoadEnd";
            this.Lbl_LoadLocationLoadEnd.Size = new System.Drawing.Size(70, 13);
            this.Lbl_LoadLocationLoadEnd.TabIndex = 19;
            this.Lbl_LoadLocationLoadEnd.Text = "Load End:";
            // 
            // Txt_LoadLocationLoadEnd
            // 
            this.Txt_LoadLocationLoadEnd.Enabled = false;
            this.Txt_LoadLocationLoadEnd.Location = new System.Drawing.Point(97, 121);
            this.Txt_LoadLocationLoadEnd.Name = "Txt_LoadLocationLoadEnd";
            this.Txt_LoadLocationLoadEnd.Size = new System.Drawing.Size(238, 20);
            this.Txt_LoadLocationLoadEnd.TabIndex = 21;
            // 
            // Lbl_LoadLocationUniform
            // 
            this.Lbl_LoadLocationUniform.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadLocationUniform.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadLocationUniform.Location = new System.Drawing.Point(26, 90);
            this.Lbl_LoadLocationUniform.Name = "Lbl_LoadLocationUniform";
            this.Lbl_LoadLocationUniform.Size = new System.Drawing.Size(62, 13);
            this.Lbl_LoadLocationUniform.TabIndex = 18;
            this.Lbl_LoadLocationUniform.Text = "Uniform:";
            // 
            // GB_LoadInterruptLayout
            // 
            this.GB_LoadInterruptLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_LoadInterruptLayout.Controls.Add(this.Lbl_LoadInterruptNonInterruptible);
            this.GB_LoadInterruptLayout.Controls.Add(this.Txt_LoadInterruptNonInterruptible);
            this.GB_LoadInterruptLayout.Controls.Add(this.Lbl_LoadInterruptCheckbox);
            this.GB_LoadInterruptLayout.Controls.Add(this.Chk_LoadInterrupt);
            this.GB_LoadInterruptLayout.Controls.Add(this.Txt_LoadInterruptGeneral);
            this.GB_LoadInterruptLayout.Controls.Add(this.Lbl_LoadInterruptInterruptible);
            this.GB_LoadInterruptLayout.Controls.Add(this.Txt_LoadInterruptInterruptible);
            this.GB_LoadInterruptLayout.Controls.Add(this.Lbl_LoadInterruptGeneral);
            this.GB_LoadInterruptLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_LoadInterruptLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_LoadInterruptLayout.Name = "GB_LoadInterruptLayout";
            this.GB_LoadInterruptLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_LoadInterruptLayout.TabIndex = 50;
            this.GB_LoadInterruptLayout.TabStop = false;
            this.GB_LoadInterruptLayout.Visible = false;
            // 
            // Lbl_LoadInterruptNonInterruptible
            // 
            this.Lbl_LoadInterruptNonInterruptible.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadInterruptNonInterruptible.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadInterruptNonInterruptible.Location = new System.Drawing.Point(26, 169);
            this.Lbl_LoadInterruptNonInterruptible.Name = "Lbl_LoadInterruptNonInterruptible";
            this.Lbl_LoadInterruptNonInterruptible.Size = new System.Drawing.Size(88, 13);
            this.Lbl_LoadInterruptNonInterruptible.TabIndex = 23;
            this.Lbl_LoadInterruptNonInterruptible.Text = "Non Interruptible:";
            // 
            // Txt_LoadInterruptNonInterruptible
            // 
            this.Txt_LoadInterruptNonInterruptible.Enabled = false;
            this.Txt_LoadInterruptNonInterruptible.Location = new System.Drawing.Point(114, 166);
            this.Txt_LoadInterruptNonInterruptible.Name = "Txt_LoadInterruptNonInterruptible";
            this.Txt_LoadInterruptNonInterruptible.Size = new System.Drawing.Size(221, 20);
            this.Txt_LoadInterruptNonInterruptible.TabIndex = 24;
            // 
            // Lbl_LoadInterruptCheckbox
            // 
            this.Lbl_LoadInterruptCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadInterruptCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadInterruptCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_LoadInterruptCheckbox.Name = "Lbl_LoadInterruptCheckbox";
            this.Lbl_LoadInterruptCheckbox.Size = new System.Drawing.Size(375, 71);
            this.Lbl_LoadInterruptCheckbox.TabIndex = 22;
            this.Lbl_LoadInterruptCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the type of interruptible section.  Separate multiple va" +
    "lues with a comma.  Press Select when complete.";
            // 
            // Chk_LoadInterrupt
            // 
            this.Chk_LoadInterrupt.AutoSize = true;
            this.Chk_LoadInterrupt.Enabled = false;
            this.Chk_LoadInterrupt.Location = new System.Drawing.Point(6, 10);
            this.Chk_LoadInterrupt.Name = "Chk_LoadInterrupt";
            this.Chk_LoadInterrupt.Size = new System.Drawing.Size(15, 14);
            this.Chk_LoadInterrupt.TabIndex = 17;
            this.Chk_LoadInterrupt.UseVisualStyleBackColor = true;
            this.Chk_LoadInterrupt.CheckedChanged += new System.EventHandler(this.Chk_LoadInterrupt_CheckedChanged);
            // 
            // Txt_LoadInterruptGeneral
            // 
            this.Txt_LoadInterruptGeneral.Enabled = false;
            this.Txt_LoadInterruptGeneral.Location = new System.Drawing.Point(114, 92);
            this.Txt_LoadInterruptGeneral.Name = "Txt_LoadInterruptGeneral";
            this.Txt_LoadInterruptGeneral.Size = new System.Drawing.Size(221, 20);
            this.Txt_LoadInterruptGeneral.TabIndex = 20;
            // 
            // Lbl_LoadInterruptInterruptible
            // 
            this.Lbl_LoadInterruptInterruptible.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadInterruptInterruptible.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadInterruptInterruptible.Location = new System.Drawing.Point(26, 131);
            this.Lbl_LoadInterruptInterruptible.Name = "Lbl_LoadInterruptInterruptible";
            this.Lbl_LoadInterruptInterruptible.Size = new System.Drawing.Size(88, 13);
            this.Lbl_LoadInterruptInterruptible.TabIndex = 19;
            this.Lbl_LoadInterruptInterruptible.Text = "Interruptible:";
            // 
            // Txt_LoadInterruptInterruptible
            // 
            this.Txt_LoadInterruptInterruptible.Enabled = false;
            this.Txt_LoadInterruptInterruptible.Location = new System.Drawing.Point(114, 128);
            this.Txt_LoadInterruptInterruptible.Name = "Txt_LoadInterruptInterruptible";
            this.Txt_LoadInterruptInterruptible.Size = new System.Drawing.Size(221, 20);
            this.Txt_LoadInterruptInterruptible.TabIndex = 21;
            // 
            // Lbl_LoadInterruptGeneral
            // 
            this.Lbl_LoadInterruptGeneral.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LoadInterruptGeneral.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LoadInterruptGeneral.Location = new System.Drawing.Point(26, 95);
            this.Lbl_LoadInterruptGeneral.Name = "Lbl_LoadInterruptGeneral";
            this.Lbl_LoadInterruptGeneral.Size = new System.Drawing.Size(88, 13);
            this.Lbl_LoadInterruptGeneral.TabIndex = 18;
            this.Lbl_LoadInterruptGeneral.Text = "General:";
            // 
            // GB_Reg1ph3phLayout
            // 
            this.GB_Reg1ph3phLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_Reg1ph3phLayout.Controls.Add(this.Lbl_Reg1ph3phCheckbox);
            this.GB_Reg1ph3phLayout.Controls.Add(this.Chk_Reg1ph3ph);
            this.GB_Reg1ph3phLayout.Controls.Add(this.Txt_Reg1ph3ph1ph);
            this.GB_Reg1ph3phLayout.Controls.Add(this.Lbl_Reg1ph3ph3ph);
            this.GB_Reg1ph3phLayout.Controls.Add(this.Txt_Reg1ph3ph3ph);
            this.GB_Reg1ph3phLayout.Controls.Add(this.Lbl_Reg1ph3ph1ph);
            this.GB_Reg1ph3phLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_Reg1ph3phLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_Reg1ph3phLayout.Name = "GB_Reg1ph3phLayout";
            this.GB_Reg1ph3phLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_Reg1ph3phLayout.TabIndex = 51;
            this.GB_Reg1ph3phLayout.TabStop = false;
            this.GB_Reg1ph3phLayout.Visible = false;
            // 
            // Lbl_Reg1ph3phCheckbox
            // 
            this.Lbl_Reg1ph3phCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_Reg1ph3phCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_Reg1ph3phCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_Reg1ph3phCheckbox.Name = "Lbl_Reg1ph3phCheckbox";
            this.Lbl_Reg1ph3phCheckbox.Size = new System.Drawing.Size(375, 69);
            this.Lbl_Reg1ph3phCheckbox.TabIndex = 22;
            this.Lbl_Reg1ph3phCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote a transformer is a single or three phased.  Separate mul" +
    "tiple values with a comma.  Press Select when complete.";
            // 
            // Chk_Reg1ph3ph
            // 
            this.Chk_Reg1ph3ph.AutoSize = true;
            this.Chk_Reg1ph3ph.Enabled = false;
            this.Chk_Reg1ph3ph.Location = new System.Drawing.Point(6, 10);
            this.Chk_Reg1ph3ph.Name = "Chk_Reg1ph3ph";
            this.Chk_Reg1ph3ph.Size = new System.Drawing.Size(15, 14);
            this.Chk_Reg1ph3ph.TabIndex = 17;
            this.Chk_Reg1ph3ph.UseVisualStyleBackColor = true;
            this.Chk_Reg1ph3ph.CheckedChanged += new System.EventHandler(this.Chk_Reg1ph3ph_CheckedChanged);
            // 
            // Txt_Reg1ph3ph1ph
            // 
            this.Txt_Reg1ph3ph1ph.Enabled = false;
            this.Txt_Reg1ph3ph1ph.Location = new System.Drawing.Point(97, 92);
            this.Txt_Reg1ph3ph1ph.Name = "Txt_Reg1ph3ph1ph";
            this.Txt_Reg1ph3ph1ph.Size = new System.Drawing.Size(238, 20);
            this.Txt_Reg1ph3ph1ph.TabIndex = 20;
            // 
            // Lbl_Reg1ph3ph3ph
            // 
            this.Lbl_Reg1ph3ph3ph.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_Reg1ph3ph3ph.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_Reg1ph3ph3ph.Location = new System.Drawing.Point(26, 131);
            this.Lbl_Reg1ph3ph3ph.Name = "Lbl_Reg1ph3ph3ph";
            this.Lbl_Reg1ph3ph3ph.Size = new System.Drawing.Size(70, 13);
            this.Lbl_Reg1ph3ph3ph.TabIndex = 19;
            this.Lbl_Reg1ph3ph3ph.Text = "Three Phase:";
            // 
            // Txt_Reg1ph3ph3ph
            // 
            this.Txt_Reg1ph3ph3ph.Enabled = false;
            this.Txt_Reg1ph3ph3ph.Location = new System.Drawing.Point(97, 128);
            this.Txt_Reg1ph3ph3ph.Name = "Txt_Reg1ph3ph3ph";
            this.Txt_Reg1ph3ph3ph.Size = new System.Drawing.Size(238, 20);
            this.Txt_Reg1ph3ph3ph.TabIndex = 21;
            // 
            // Lbl_Reg1ph3ph1ph
            // 
            this.Lbl_Reg1ph3ph1ph.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_Reg1ph3ph1ph.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_Reg1ph3ph1ph.Location = new System.Drawing.Point(26, 95);
            this.Lbl_Reg1ph3ph1ph.Name = "Lbl_Reg1ph3ph1ph";
            this.Lbl_Reg1ph3ph1ph.Size = new System.Drawing.Size(70, 13);
            this.Lbl_Reg1ph3ph1ph.TabIndex = 18;
            this.Lbl_Reg1ph3ph1ph.Text = "Single Phase:";
            // 
            // GB_RegControlLayout
            // 
            this.GB_RegControlLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_RegControlLayout.Controls.Add(this.Lbl_RegControlCheckbox);
            this.GB_RegControlLayout.Controls.Add(this.Chk_RegControl);
            this.GB_RegControlLayout.Controls.Add(this.Txt_RegControlIndependent);
            this.GB_RegControlLayout.Controls.Add(this.Txt_RegControlAPhase);
            this.GB_RegControlLayout.Controls.Add(this.Txt_RegControlBPhase);
            this.GB_RegControlLayout.Controls.Add(this.Txt_RegControlCPhase);
            this.GB_RegControlLayout.Controls.Add(this.Lbl_RegControlIndependent);
            this.GB_RegControlLayout.Controls.Add(this.Lbl_RegControlAPhase);
            this.GB_RegControlLayout.Controls.Add(this.Lbl_RegControlBPhase);
            this.GB_RegControlLayout.Controls.Add(this.Lbl_RegControlCPhase);
            this.GB_RegControlLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_RegControlLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_RegControlLayout.Name = "GB_RegControlLayout";
            this.GB_RegControlLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_RegControlLayout.TabIndex = 52;
            this.GB_RegControlLayout.TabStop = false;
            this.GB_RegControlLayout.Visible = false;
            // 
            // Lbl_RegControlCheckbox
            // 
            this.Lbl_RegControlCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegControlCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegControlCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_RegControlCheckbox.Name = "Lbl_RegControlCheckbox";
            this.Lbl_RegControlCheckbox.Size = new System.Drawing.Size(375, 80);
            this.Lbl_RegControlCheckbox.TabIndex = 29;
            this.Lbl_RegControlCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the regulator control.  Separate multiple values with a " +
    "comma.  Press Select when complete.";
            // 
            // Chk_RegControl
            // 
            this.Chk_RegControl.AutoSize = true;
            this.Chk_RegControl.Enabled = false;
            this.Chk_RegControl.Location = new System.Drawing.Point(6, 10);
            this.Chk_RegControl.Name = "Chk_RegControl";
            this.Chk_RegControl.Size = new System.Drawing.Size(15, 14);
            this.Chk_RegControl.TabIndex = 30;
            this.Chk_RegControl.UseVisualStyleBackColor = true;
            this.Chk_RegControl.CheckedChanged += new System.EventHandler(this.Chk_RegControl_CheckedChanged);
            // 
            // Txt_RegControlIndependent
            // 
            this.Txt_RegControlIndependent.Enabled = false;
            this.Txt_RegControlIndependent.Location = new System.Drawing.Point(159, 95);
            this.Txt_RegControlIndependent.Name = "Txt_RegControlIndependent";
            this.Txt_RegControlIndependent.Size = new System.Drawing.Size(144, 20);
            this.Txt_RegControlIndependent.TabIndex = 33;
            // 
            // Txt_RegControlAPhase
            // 
            this.Txt_RegControlAPhase.Enabled = false;
            this.Txt_RegControlAPhase.Location = new System.Drawing.Point(159, 121);
            this.Txt_RegControlAPhase.Name = "Txt_RegControlAPhase";
            this.Txt_RegControlAPhase.Size = new System.Drawing.Size(144, 20);
            this.Txt_RegControlAPhase.TabIndex = 34;
            // 
            // Txt_RegControlBPhase
            // 
            this.Txt_RegControlBPhase.Enabled = false;
            this.Txt_RegControlBPhase.Location = new System.Drawing.Point(159, 147);
            this.Txt_RegControlBPhase.Name = "Txt_RegControlBPhase";
            this.Txt_RegControlBPhase.Size = new System.Drawing.Size(144, 20);
            this.Txt_RegControlBPhase.TabIndex = 35;
            // 
            // Txt_RegControlCPhase
            // 
            this.Txt_RegControlCPhase.Enabled = false;
            this.Txt_RegControlCPhase.Location = new System.Drawing.Point(159, 173);
            this.Txt_RegControlCPhase.Name = "Txt_RegControlCPhase";
            this.Txt_RegControlCPhase.Size = new System.Drawing.Size(144, 20);
            this.Txt_RegControlCPhase.TabIndex = 36;
            // 
            // Lbl_RegControlIndependent
            // 
            this.Lbl_RegControlIndependent.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegControlIndependent.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegControlIndependent.Location = new System.Drawing.Point(27, 98);
            this.Lbl_RegControlIndependent.Name = "Lbl_RegControlIndependent";
            this.Lbl_RegControlIndependent.Size = new System.Drawing.Size(126, 13);
            this.Lbl_RegControlIndependent.TabIndex = 37;
            this.Lbl_RegControlIndependent.Text = "Controlled Independently:";
            // 
            // Lbl_RegControlAPhase
            // 
            this.Lbl_RegControlAPhase.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegControlAPhase.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegControlAPhase.Location = new System.Drawing.Point(27, 124);
            this.Lbl_RegControlAPhase.Name = "Lbl_RegControlAPhase";
            this.Lbl_RegControlAPhase.Size = new System.Drawing.Size(126, 13);
            this.Lbl_RegControlAPhase.TabIndex = 38;
            this.Lbl_RegControlAPhase.Text = "Controlled by A Phase:";
            // 
            // Lbl_RegControlBPhase
            // 
            this.Lbl_RegControlBPhase.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegControlBPhase.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegControlBPhase.Location = new System.Drawing.Point(27, 150);
            this.Lbl_RegControlBPhase.Name = "Lbl_RegControlBPhase";
            this.Lbl_RegControlBPhase.Size = new System.Drawing.Size(126, 13);
            this.Lbl_RegControlBPhase.TabIndex = 39;
            this.Lbl_RegControlBPhase.Text = "Controlled by B Phase:";
            // 
            // Lbl_RegControlCPhase
            // 
            this.Lbl_RegControlCPhase.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_RegControlCPhase.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_RegControlCPhase.Location = new System.Drawing.Point(27, 176);
            this.Lbl_RegControlCPhase.Name = "Lbl_RegControlCPhase";
            this.Lbl_RegControlCPhase.Size = new System.Drawing.Size(126, 13);
            this.Lbl_RegControlCPhase.TabIndex = 40;
            this.Lbl_RegControlCPhase.Text = "Controlled by C Phase:";
            // 
            // GB_CapSwitchStatusLayout
            // 
            this.GB_CapSwitchStatusLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Lbl_CapSwitchStatusCheckbox);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Chk_CapSwitchStatus);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Txt_CapSwitchStatusDisconnected);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Txt_CapSwitchStatusOn);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Txt_CapSwitchStatusOff);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Lbl_CapSwitchStatusDisconnected);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Lbl_CapSwitchStatusOn);
            this.GB_CapSwitchStatusLayout.Controls.Add(this.Lbl_CapSwitchStatusOff);
            this.GB_CapSwitchStatusLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_CapSwitchStatusLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_CapSwitchStatusLayout.Name = "GB_CapSwitchStatusLayout";
            this.GB_CapSwitchStatusLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_CapSwitchStatusLayout.TabIndex = 53;
            this.GB_CapSwitchStatusLayout.TabStop = false;
            this.GB_CapSwitchStatusLayout.Visible = false;
            // 
            // Lbl_CapSwitchStatusCheckbox
            // 
            this.Lbl_CapSwitchStatusCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchStatusCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchStatusCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_CapSwitchStatusCheckbox.Name = "Lbl_CapSwitchStatusCheckbox";
            this.Lbl_CapSwitchStatusCheckbox.Size = new System.Drawing.Size(375, 73);
            this.Lbl_CapSwitchStatusCheckbox.TabIndex = 29;
            this.Lbl_CapSwitchStatusCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the capacitor switch status.  Separate multiple values w" +
    "ith a comma.  Press Select when complete.";
            // 
            // Chk_CapSwitchStatus
            // 
            this.Chk_CapSwitchStatus.AutoSize = true;
            this.Chk_CapSwitchStatus.Enabled = false;
            this.Chk_CapSwitchStatus.Location = new System.Drawing.Point(6, 10);
            this.Chk_CapSwitchStatus.Name = "Chk_CapSwitchStatus";
            this.Chk_CapSwitchStatus.Size = new System.Drawing.Size(15, 14);
            this.Chk_CapSwitchStatus.TabIndex = 30;
            this.Chk_CapSwitchStatus.UseVisualStyleBackColor = true;
            this.Chk_CapSwitchStatus.CheckedChanged += new System.EventHandler(this.Chk_CapSwitchStatus_CheckedChanged);
            // 
            // Txt_CapSwitchStatusDisconnected
            // 
            this.Txt_CapSwitchStatusDisconnected.Enabled = false;
            this.Txt_CapSwitchStatusDisconnected.Location = new System.Drawing.Point(120, 91);
            this.Txt_CapSwitchStatusDisconnected.Name = "Txt_CapSwitchStatusDisconnected";
            this.Txt_CapSwitchStatusDisconnected.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchStatusDisconnected.TabIndex = 33;
            // 
            // Txt_CapSwitchStatusOn
            // 
            this.Txt_CapSwitchStatusOn.Enabled = false;
            this.Txt_CapSwitchStatusOn.Location = new System.Drawing.Point(120, 117);
            this.Txt_CapSwitchStatusOn.Name = "Txt_CapSwitchStatusOn";
            this.Txt_CapSwitchStatusOn.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchStatusOn.TabIndex = 34;
            // 
            // Txt_CapSwitchStatusOff
            // 
            this.Txt_CapSwitchStatusOff.Enabled = false;
            this.Txt_CapSwitchStatusOff.Location = new System.Drawing.Point(120, 143);
            this.Txt_CapSwitchStatusOff.Name = "Txt_CapSwitchStatusOff";
            this.Txt_CapSwitchStatusOff.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchStatusOff.TabIndex = 35;
            // 
            // Lbl_CapSwitchStatusDisconnected
            // 
            this.Lbl_CapSwitchStatusDisconnected.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchStatusDisconnected.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchStatusDisconnected.Location = new System.Drawing.Point(27, 94);
            this.Lbl_CapSwitchStatusDisconnected.Name = "Lbl_CapSwitchStatusDisconnected";
            this.Lbl_CapSwitchStatusDisconnected.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchStatusDisconnected.TabIndex = 37;
            this.Lbl_CapSwitchStatusDisconnected.Text = "Disconnected:";
            // 
            // Lbl_CapSwitchStatusOn
            // 
            this.Lbl_CapSwitchStatusOn.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchStatusOn.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchStatusOn.Location = new System.Drawing.Point(27, 120);
            this.Lbl_CapSwitchStatusOn.Name = "Lbl_CapSwitchStatusOn";
            this.Lbl_CapSwitchStatusOn.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchStatusOn.TabIndex = 38;
            this.Lbl_CapSwitchStatusOn.Text = "On:";
            // 
            // Lbl_CapSwitchStatusOff
            // 
            this.Lbl_CapSwitchStatusOff.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchStatusOff.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchStatusOff.Location = new System.Drawing.Point(27, 146);
            this.Lbl_CapSwitchStatusOff.Name = "Lbl_CapSwitchStatusOff";
            this.Lbl_CapSwitchStatusOff.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchStatusOff.TabIndex = 39;
            this.Lbl_CapSwitchStatusOff.Text = "Off:";
            // 
            // GB_CapSwitchTypeLayout
            // 
            this.GB_CapSwitchTypeLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Lbl_CapSwitchTypeCheckbox);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Chk_CapSwitchType);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Txt_CapSwitchTypeManual);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Txt_CapSwitchTypeVoltage);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Txt_CapSwitchTypeCurrent);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Txt_CapSwitchTypeReactiveAmps);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Lbl_CapSwitchTypeManual);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Lbl_CapSwitchTypeVoltage);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Lbl_CapSwitchTypeCurrent);
            this.GB_CapSwitchTypeLayout.Controls.Add(this.Lbl_CapSwitchTypeReactiveAmps);
            this.GB_CapSwitchTypeLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_CapSwitchTypeLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_CapSwitchTypeLayout.Name = "GB_CapSwitchTypeLayout";
            this.GB_CapSwitchTypeLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_CapSwitchTypeLayout.TabIndex = 54;
            this.GB_CapSwitchTypeLayout.TabStop = false;
            this.GB_CapSwitchTypeLayout.Visible = false;
            // 
            // Lbl_CapSwitchTypeCheckbox
            // 
            this.Lbl_CapSwitchTypeCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchTypeCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchTypeCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_CapSwitchTypeCheckbox.Name = "Lbl_CapSwitchTypeCheckbox";
            this.Lbl_CapSwitchTypeCheckbox.Size = new System.Drawing.Size(375, 70);
            this.Lbl_CapSwitchTypeCheckbox.TabIndex = 29;
            this.Lbl_CapSwitchTypeCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the capacitor switch type.  Separate multiple values wit" +
    "h a comma.  Press Select when complete.";
            // 
            // Chk_CapSwitchType
            // 
            this.Chk_CapSwitchType.AutoSize = true;
            this.Chk_CapSwitchType.Enabled = false;
            this.Chk_CapSwitchType.Location = new System.Drawing.Point(6, 10);
            this.Chk_CapSwitchType.Name = "Chk_CapSwitchType";
            this.Chk_CapSwitchType.Size = new System.Drawing.Size(15, 14);
            this.Chk_CapSwitchType.TabIndex = 30;
            this.Chk_CapSwitchType.UseVisualStyleBackColor = true;
            this.Chk_CapSwitchType.CheckedChanged += new System.EventHandler(this.Chk_CapSwitchType_CheckedChanged);
            // 
            // Txt_CapSwitchTypeManual
            // 
            this.Txt_CapSwitchTypeManual.Enabled = false;
            this.Txt_CapSwitchTypeManual.Location = new System.Drawing.Point(114, 86);
            this.Txt_CapSwitchTypeManual.Name = "Txt_CapSwitchTypeManual";
            this.Txt_CapSwitchTypeManual.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchTypeManual.TabIndex = 33;
            // 
            // Txt_CapSwitchTypeVoltage
            // 
            this.Txt_CapSwitchTypeVoltage.Enabled = false;
            this.Txt_CapSwitchTypeVoltage.Location = new System.Drawing.Point(114, 112);
            this.Txt_CapSwitchTypeVoltage.Name = "Txt_CapSwitchTypeVoltage";
            this.Txt_CapSwitchTypeVoltage.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchTypeVoltage.TabIndex = 34;
            // 
            // Txt_CapSwitchTypeCurrent
            // 
            this.Txt_CapSwitchTypeCurrent.Enabled = false;
            this.Txt_CapSwitchTypeCurrent.Location = new System.Drawing.Point(114, 138);
            this.Txt_CapSwitchTypeCurrent.Name = "Txt_CapSwitchTypeCurrent";
            this.Txt_CapSwitchTypeCurrent.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchTypeCurrent.TabIndex = 35;
            // 
            // Txt_CapSwitchTypeReactiveAmps
            // 
            this.Txt_CapSwitchTypeReactiveAmps.Enabled = false;
            this.Txt_CapSwitchTypeReactiveAmps.Location = new System.Drawing.Point(114, 164);
            this.Txt_CapSwitchTypeReactiveAmps.Name = "Txt_CapSwitchTypeReactiveAmps";
            this.Txt_CapSwitchTypeReactiveAmps.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapSwitchTypeReactiveAmps.TabIndex = 36;
            // 
            // Lbl_CapSwitchTypeManual
            // 
            this.Lbl_CapSwitchTypeManual.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchTypeManual.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchTypeManual.Location = new System.Drawing.Point(27, 89);
            this.Lbl_CapSwitchTypeManual.Name = "Lbl_CapSwitchTypeManual";
            this.Lbl_CapSwitchTypeManual.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchTypeManual.TabIndex = 37;
            this.Lbl_CapSwitchTypeManual.Text = "Manual:";
            // 
            // Lbl_CapSwitchTypeVoltage
            // 
            this.Lbl_CapSwitchTypeVoltage.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchTypeVoltage.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchTypeVoltage.Location = new System.Drawing.Point(27, 115);
            this.Lbl_CapSwitchTypeVoltage.Name = "Lbl_CapSwitchTypeVoltage";
            this.Lbl_CapSwitchTypeVoltage.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchTypeVoltage.TabIndex = 38;
            this.Lbl_CapSwitchTypeVoltage.Text = "Voltage:";
            // 
            // Lbl_CapSwitchTypeCurrent
            // 
            this.Lbl_CapSwitchTypeCurrent.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchTypeCurrent.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchTypeCurrent.Location = new System.Drawing.Point(27, 141);
            this.Lbl_CapSwitchTypeCurrent.Name = "Lbl_CapSwitchTypeCurrent";
            this.Lbl_CapSwitchTypeCurrent.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchTypeCurrent.TabIndex = 39;
            this.Lbl_CapSwitchTypeCurrent.Text = "Current:";
            // 
            // Lbl_CapSwitchTypeReactiveAmps
            // 
            this.Lbl_CapSwitchTypeReactiveAmps.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapSwitchTypeReactiveAmps.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapSwitchTypeReactiveAmps.Location = new System.Drawing.Point(27, 167);
            this.Lbl_CapSwitchTypeReactiveAmps.Name = "Lbl_CapSwitchTypeReactiveAmps";
            this.Lbl_CapSwitchTypeReactiveAmps.Size = new System.Drawing.Size(87, 13);
            this.Lbl_CapSwitchTypeReactiveAmps.TabIndex = 40;
            this.Lbl_CapSwitchTypeReactiveAmps.Text = "Reactive Amps:";
            // 
            // GB_CapConnectionLayout
            // 
            this.GB_CapConnectionLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_CapConnectionLayout.Controls.Add(this.Lbl_CapConnectionCheckbox);
            this.GB_CapConnectionLayout.Controls.Add(this.Chk_CapConnection);
            this.GB_CapConnectionLayout.Controls.Add(this.Txt_CapConnectionShuntWye);
            this.GB_CapConnectionLayout.Controls.Add(this.Txt_CapConnectionShuntDelta);
            this.GB_CapConnectionLayout.Controls.Add(this.Txt_CapConnectionShuntSameAsParent);
            this.GB_CapConnectionLayout.Controls.Add(this.Txt_CapConnectionSeries);
            this.GB_CapConnectionLayout.Controls.Add(this.Lbl_CapConnectionShuntWye);
            this.GB_CapConnectionLayout.Controls.Add(this.Lbl_CapConnectionShuntDelta);
            this.GB_CapConnectionLayout.Controls.Add(this.Lbl_CapConnectionShuntSameAsParent);
            this.GB_CapConnectionLayout.Controls.Add(this.Lbl_CapConnectionSeries);
            this.GB_CapConnectionLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_CapConnectionLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_CapConnectionLayout.Name = "GB_CapConnectionLayout";
            this.GB_CapConnectionLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_CapConnectionLayout.TabIndex = 55;
            this.GB_CapConnectionLayout.TabStop = false;
            this.GB_CapConnectionLayout.Visible = false;
            // 
            // Lbl_CapConnectionCheckbox
            // 
            this.Lbl_CapConnectionCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapConnectionCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapConnectionCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_CapConnectionCheckbox.Name = "Lbl_CapConnectionCheckbox";
            this.Lbl_CapConnectionCheckbox.Size = new System.Drawing.Size(375, 73);
            this.Lbl_CapConnectionCheckbox.TabIndex = 29;
            this.Lbl_CapConnectionCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote how a capacitor is connected.  Separate multiple values " +
    "with a comma.  Press Select when complete.";
            // 
            // Chk_CapConnection
            // 
            this.Chk_CapConnection.AutoSize = true;
            this.Chk_CapConnection.Enabled = false;
            this.Chk_CapConnection.Location = new System.Drawing.Point(6, 10);
            this.Chk_CapConnection.Name = "Chk_CapConnection";
            this.Chk_CapConnection.Size = new System.Drawing.Size(15, 14);
            this.Chk_CapConnection.TabIndex = 30;
            this.Chk_CapConnection.UseVisualStyleBackColor = true;
            this.Chk_CapConnection.CheckedChanged += new System.EventHandler(this.Chk_CapConnection_CheckedChanged);
            // 
            // Txt_CapConnectionShuntWye
            // 
            this.Txt_CapConnectionShuntWye.Enabled = false;
            this.Txt_CapConnectionShuntWye.Location = new System.Drawing.Point(149, 87);
            this.Txt_CapConnectionShuntWye.Name = "Txt_CapConnectionShuntWye";
            this.Txt_CapConnectionShuntWye.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapConnectionShuntWye.TabIndex = 33;
            // 
            // Txt_CapConnectionShuntDelta
            // 
            this.Txt_CapConnectionShuntDelta.Enabled = false;
            this.Txt_CapConnectionShuntDelta.Location = new System.Drawing.Point(149, 113);
            this.Txt_CapConnectionShuntDelta.Name = "Txt_CapConnectionShuntDelta";
            this.Txt_CapConnectionShuntDelta.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapConnectionShuntDelta.TabIndex = 34;
            // 
            // Txt_CapConnectionShuntSameAsParent
            // 
            this.Txt_CapConnectionShuntSameAsParent.Enabled = false;
            this.Txt_CapConnectionShuntSameAsParent.Location = new System.Drawing.Point(149, 139);
            this.Txt_CapConnectionShuntSameAsParent.Name = "Txt_CapConnectionShuntSameAsParent";
            this.Txt_CapConnectionShuntSameAsParent.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapConnectionShuntSameAsParent.TabIndex = 35;
            // 
            // Txt_CapConnectionSeries
            // 
            this.Txt_CapConnectionSeries.Enabled = false;
            this.Txt_CapConnectionSeries.Location = new System.Drawing.Point(149, 165);
            this.Txt_CapConnectionSeries.Name = "Txt_CapConnectionSeries";
            this.Txt_CapConnectionSeries.Size = new System.Drawing.Size(144, 20);
            this.Txt_CapConnectionSeries.TabIndex = 36;
            // 
            // Lbl_CapConnectionShuntWye
            // 
            this.Lbl_CapConnectionShuntWye.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapConnectionShuntWye.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapConnectionShuntWye.Location = new System.Drawing.Point(27, 94);
            this.Lbl_CapConnectionShuntWye.Name = "Lbl_CapConnectionShuntWye";
            this.Lbl_CapConnectionShuntWye.Size = new System.Drawing.Size(126, 13);
            this.Lbl_CapConnectionShuntWye.TabIndex = 37;
            this.Lbl_CapConnectionShuntWye.Text = "Shunt, Wye:";
            // 
            // Lbl_CapConnectionShuntDelta
            // 
            this.Lbl_CapConnectionShuntDelta.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapConnectionShuntDelta.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapConnectionShuntDelta.Location = new System.Drawing.Point(27, 120);
            this.Lbl_CapConnectionShuntDelta.Name = "Lbl_CapConnectionShuntDelta";
            this.Lbl_CapConnectionShuntDelta.Size = new System.Drawing.Size(126, 13);
            this.Lbl_CapConnectionShuntDelta.TabIndex = 38;
            this.Lbl_CapConnectionShuntDelta.Text = "Shunt, Delta:";
            // 
            // Lbl_CapConnectionShuntSameAsParent
            // 
            this.Lbl_CapConnectionShuntSameAsParent.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapConnectionShuntSameAsParent.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapConnectionShuntSameAsParent.Location = new System.Drawing.Point(27, 146);
            this.Lbl_CapConnectionShuntSameAsParent.Name = "Lbl_CapConnectionShuntSameAsParent";
            this.Lbl_CapConnectionShuntSameAsParent.Size = new System.Drawing.Size(116, 13);
            this.Lbl_CapConnectionShuntSameAsParent.TabIndex = 39;
            this.Lbl_CapConnectionShuntSameAsParent.Text = "Shunt, Same as Parent:";
            // 
            // Lbl_CapConnectionSeries
            // 
            this.Lbl_CapConnectionSeries.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_CapConnectionSeries.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_CapConnectionSeries.Location = new System.Drawing.Point(27, 172);
            this.Lbl_CapConnectionSeries.Name = "Lbl_CapConnectionSeries";
            this.Lbl_CapConnectionSeries.Size = new System.Drawing.Size(126, 13);
            this.Lbl_CapConnectionSeries.TabIndex = 40;
            this.Lbl_CapConnectionSeries.Text = "Series:";
            // 
            // GB_SwStatusLayout
            // 
            this.GB_SwStatusLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_SwStatusLayout.Controls.Add(this.Lbl_SwStatusCheckbox);
            this.GB_SwStatusLayout.Controls.Add(this.Chk_SwStatus);
            this.GB_SwStatusLayout.Controls.Add(this.Txt_SwStatusOpen);
            this.GB_SwStatusLayout.Controls.Add(this.Txt_SwStatusClosed);
            this.GB_SwStatusLayout.Controls.Add(this.Txt_SwStatusLooped);
            this.GB_SwStatusLayout.Controls.Add(this.Lbl_SwStatusOpen);
            this.GB_SwStatusLayout.Controls.Add(this.Lbl_SwStatusClosed);
            this.GB_SwStatusLayout.Controls.Add(this.Lbl_SwStatusLooped);
            this.GB_SwStatusLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_SwStatusLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_SwStatusLayout.Name = "GB_SwStatusLayout";
            this.GB_SwStatusLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_SwStatusLayout.TabIndex = 56;
            this.GB_SwStatusLayout.TabStop = false;
            this.GB_SwStatusLayout.Visible = false;
            // 
            // Lbl_SwStatusCheckbox
            // 
            this.Lbl_SwStatusCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SwStatusCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SwStatusCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_SwStatusCheckbox.Name = "Lbl_SwStatusCheckbox";
            this.Lbl_SwStatusCheckbox.Size = new System.Drawing.Size(375, 62);
            this.Lbl_SwStatusCheckbox.TabIndex = 29;
            this.Lbl_SwStatusCheckbox.Text = "Check the box and fill in the values (short and/or long), used in the selected fi" +
    "eld above, that denote the switch status.  Separate multiple values with a comm" +
    "a.  Press Select when complete.";
            // 
            // Chk_SwStatus
            // 
            this.Chk_SwStatus.AutoSize = true;
            this.Chk_SwStatus.Enabled = false;
            this.Chk_SwStatus.Location = new System.Drawing.Point(6, 10);
            this.Chk_SwStatus.Name = "Chk_SwStatus";
            this.Chk_SwStatus.Size = new System.Drawing.Size(15, 14);
            this.Chk_SwStatus.TabIndex = 30;
            this.Chk_SwStatus.UseVisualStyleBackColor = true;
            this.Chk_SwStatus.CheckedChanged += new System.EventHandler(this.Chk_SwStatus_CheckedChanged);
            // 
            // Txt_SwStatusOpen
            // 
            this.Txt_SwStatusOpen.Enabled = false;
            this.Txt_SwStatusOpen.Location = new System.Drawing.Point(94, 91);
            this.Txt_SwStatusOpen.Name = "Txt_SwStatusOpen";
            this.Txt_SwStatusOpen.Size = new System.Drawing.Size(144, 20);
            this.Txt_SwStatusOpen.TabIndex = 33;
            // 
            // Txt_SwStatusClosed
            // 
            this.Txt_SwStatusClosed.Enabled = false;
            this.Txt_SwStatusClosed.Location = new System.Drawing.Point(94, 117);
            this.Txt_SwStatusClosed.Name = "Txt_SwStatusClosed";
            this.Txt_SwStatusClosed.Size = new System.Drawing.Size(144, 20);
            this.Txt_SwStatusClosed.TabIndex = 34;
            // 
            // Txt_SwStatusLooped
            // 
            this.Txt_SwStatusLooped.Enabled = false;
            this.Txt_SwStatusLooped.Location = new System.Drawing.Point(94, 143);
            this.Txt_SwStatusLooped.Name = "Txt_SwStatusLooped";
            this.Txt_SwStatusLooped.Size = new System.Drawing.Size(144, 20);
            this.Txt_SwStatusLooped.TabIndex = 35;
            // 
            // Lbl_SwStatusOpen
            // 
            this.Lbl_SwStatusOpen.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SwStatusOpen.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SwStatusOpen.Location = new System.Drawing.Point(27, 94);
            this.Lbl_SwStatusOpen.Name = "Lbl_SwStatusOpen";
            this.Lbl_SwStatusOpen.Size = new System.Drawing.Size(61, 13);
            this.Lbl_SwStatusOpen.TabIndex = 37;
            this.Lbl_SwStatusOpen.Text = "Open:";
            // 
            // Lbl_SwStatusClosed
            // 
            this.Lbl_SwStatusClosed.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SwStatusClosed.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SwStatusClosed.Location = new System.Drawing.Point(27, 120);
            this.Lbl_SwStatusClosed.Name = "Lbl_SwStatusClosed";
            this.Lbl_SwStatusClosed.Size = new System.Drawing.Size(61, 13);
            this.Lbl_SwStatusClosed.TabIndex = 38;
            this.Lbl_SwStatusClosed.Text = "Closed:";
            // 
            // Lbl_SwStatusLooped
            // 
            this.Lbl_SwStatusLooped.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_SwStatusLooped.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_SwStatusLooped.Location = new System.Drawing.Point(27, 146);
            this.Lbl_SwStatusLooped.Name = "Lbl_SwStatusLooped";
            this.Lbl_SwStatusLooped.Size = new System.Drawing.Size(61, 13);
            this.Lbl_SwStatusLooped.TabIndex = 39;
            this.Lbl_SwStatusLooped.Text = "Looped:";
            // 
            // GB_PhaseSameAsDescLayout
            // 
            this.GB_PhaseSameAsDescLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_PhaseSameAsDescLayout.Controls.Add(this.Txt_PhaseSameAsDescription);
            this.GB_PhaseSameAsDescLayout.Controls.Add(this.RB_PhaseSameAsDescription);
            this.GB_PhaseSameAsDescLayout.Location = new System.Drawing.Point(4, 166);
            this.GB_PhaseSameAsDescLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_PhaseSameAsDescLayout.Name = "GB_PhaseSameAsDescLayout";
            this.GB_PhaseSameAsDescLayout.Size = new System.Drawing.Size(410, 56);
            this.GB_PhaseSameAsDescLayout.TabIndex = 57;
            this.GB_PhaseSameAsDescLayout.TabStop = false;
            this.GB_PhaseSameAsDescLayout.Visible = false;
            // 
            // Txt_PhaseSameAsDescription
            // 
            this.Txt_PhaseSameAsDescription.BackColor = System.Drawing.SystemColors.Control;
            this.Txt_PhaseSameAsDescription.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Txt_PhaseSameAsDescription.Location = new System.Drawing.Point(27, 11);
            this.Txt_PhaseSameAsDescription.Name = "Txt_PhaseSameAsDescription";
            this.Txt_PhaseSameAsDescription.Size = new System.Drawing.Size(374, 40);
            this.Txt_PhaseSameAsDescription.TabIndex = 15;
            this.Txt_PhaseSameAsDescription.Text = "Click on this Radio Button and then press Select if you want the Phase Configurat" +
    "ion to be populated based on which Phase Descriptions or Phase Values are popul" +
    "ated.";
            // 
            // RB_PhaseSameAsDescription
            // 
            this.RB_PhaseSameAsDescription.AutoSize = true;
            this.RB_PhaseSameAsDescription.Enabled = false;
            this.RB_PhaseSameAsDescription.Location = new System.Drawing.Point(6, 11);
            this.RB_PhaseSameAsDescription.Name = "RB_PhaseSameAsDescription";
            this.RB_PhaseSameAsDescription.Size = new System.Drawing.Size(14, 13);
            this.RB_PhaseSameAsDescription.TabIndex = 16;
            this.RB_PhaseSameAsDescription.TabStop = true;
            this.RB_PhaseSameAsDescription.UseVisualStyleBackColor = true;
            this.RB_PhaseSameAsDescription.CheckedChanged += new System.EventHandler(this.RB_PhaseSameAsDescription_CheckedChanged);
            // 
            // GB_PhaseSameAsUplineLayout
            // 
            this.GB_PhaseSameAsUplineLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_PhaseSameAsUplineLayout.Controls.Add(this.Txt_PhaseSameAsUpline);
            this.GB_PhaseSameAsUplineLayout.Controls.Add(this.RB_PhaseSameAsUpline);
            this.GB_PhaseSameAsUplineLayout.Location = new System.Drawing.Point(4, 166);
            this.GB_PhaseSameAsUplineLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_PhaseSameAsUplineLayout.Name = "GB_PhaseSameAsUplineLayout";
            this.GB_PhaseSameAsUplineLayout.Size = new System.Drawing.Size(410, 56);
            this.GB_PhaseSameAsUplineLayout.TabIndex = 58;
            this.GB_PhaseSameAsUplineLayout.TabStop = false;
            this.GB_PhaseSameAsUplineLayout.Visible = false;
            // 
            // Txt_PhaseSameAsUpline
            // 
            this.Txt_PhaseSameAsUpline.BackColor = System.Drawing.SystemColors.Control;
            this.Txt_PhaseSameAsUpline.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Txt_PhaseSameAsUpline.Location = new System.Drawing.Point(27, 11);
            this.Txt_PhaseSameAsUpline.Name = "Txt_PhaseSameAsUpline";
            this.Txt_PhaseSameAsUpline.Size = new System.Drawing.Size(374, 40);
            this.Txt_PhaseSameAsUpline.TabIndex = 15;
            this.Txt_PhaseSameAsUpline.Text = "Click on this Radio Button and then press Select if you want the Phase Configurat" +
    "ion to be populated based on the upline conductor\'s phase.";
            // 
            // RB_PhaseSameAsUpline
            // 
            this.RB_PhaseSameAsUpline.AutoSize = true;
            this.RB_PhaseSameAsUpline.Enabled = false;
            this.RB_PhaseSameAsUpline.Location = new System.Drawing.Point(6, 11);
            this.RB_PhaseSameAsUpline.Name = "RB_PhaseSameAsUpline";
            this.RB_PhaseSameAsUpline.Size = new System.Drawing.Size(14, 13);
            this.RB_PhaseSameAsUpline.TabIndex = 16;
            this.RB_PhaseSameAsUpline.TabStop = true;
            this.RB_PhaseSameAsUpline.UseVisualStyleBackColor = true;
            this.RB_PhaseSameAsUpline.CheckedChanged += new System.EventHandler(this.RB_PhaseSameAsUpline_CheckedChanged);
            // 
            // GB_LCPFieldLayout
            // 
            this.GB_LCPFieldLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_LCPFieldLayout.Controls.Add(this.Lbl_LCPNameCheckbox);
            this.GB_LCPFieldLayout.Controls.Add(this.Lbl_LCPField);
            this.GB_LCPFieldLayout.Controls.Add(this.Chk_LCPField);
            this.GB_LCPFieldLayout.Controls.Add(this.CB_LCPField);
            this.GB_LCPFieldLayout.Location = new System.Drawing.Point(4, 403);
            this.GB_LCPFieldLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_LCPFieldLayout.Name = "GB_LCPFieldLayout";
            this.GB_LCPFieldLayout.Size = new System.Drawing.Size(410, 199);
            this.GB_LCPFieldLayout.TabIndex = 42;
            this.GB_LCPFieldLayout.TabStop = false;
            this.GB_LCPFieldLayout.Visible = false;
            // 
            // Lbl_LCPNameCheckbox
            // 
            this.Lbl_LCPNameCheckbox.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LCPNameCheckbox.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LCPNameCheckbox.Location = new System.Drawing.Point(26, 10);
            this.Lbl_LCPNameCheckbox.Name = "Lbl_LCPNameCheckbox";
            this.Lbl_LCPNameCheckbox.Size = new System.Drawing.Size(375, 55);
            this.Lbl_LCPNameCheckbox.TabIndex = 13;
            this.Lbl_LCPNameCheckbox.Text = "Check the box and choose the field that contains the line characteristic profile" +
    " name.  This will be the value used for this conversion.  Press Select when com" +
    "plete.";
            // 
            // Lbl_LCPField
            // 
            this.Lbl_LCPField.BackColor = System.Drawing.SystemColors.Control;
            this.Lbl_LCPField.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Lbl_LCPField.Location = new System.Drawing.Point(13, 84);
            this.Lbl_LCPField.Name = "Lbl_LCPField";
            this.Lbl_LCPField.Size = new System.Drawing.Size(62, 13);
            this.Lbl_LCPField.TabIndex = 11;
            this.Lbl_LCPField.Text = "Field Name:";
            // 
            // Chk_LCPField
            // 
            this.Chk_LCPField.AutoSize = true;
            this.Chk_LCPField.Enabled = false;
            this.Chk_LCPField.Location = new System.Drawing.Point(6, 10);
            this.Chk_LCPField.Name = "Chk_LCPField";
            this.Chk_LCPField.Size = new System.Drawing.Size(15, 14);
            this.Chk_LCPField.TabIndex = 10;
            this.Chk_LCPField.UseVisualStyleBackColor = true;
            this.Chk_LCPField.CheckedChanged += new System.EventHandler(this.Chk_LCPField_CheckedChanged);
            // 
            // CB_LCPField
            // 
            this.CB_LCPField.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CB_LCPField.Enabled = false;
            this.CB_LCPField.FormattingEnabled = true;
            this.CB_LCPField.Location = new System.Drawing.Point(81, 80);
            this.CB_LCPField.Name = "CB_LCPField";
            this.CB_LCPField.Size = new System.Drawing.Size(314, 21);
            this.CB_LCPField.TabIndex = 8;
            // 
            // GB_PhaseSameAsUplineForDeviceLayout
            // 
            this.GB_PhaseSameAsUplineForDeviceLayout.BackColor = System.Drawing.SystemColors.Control;
            this.GB_PhaseSameAsUplineForDeviceLayout.Controls.Add(this.Txt_PhaseSameAsUplineForDevice);
            this.GB_PhaseSameAsUplineForDeviceLayout.Controls.Add(this.RB_PhaseSameAsUplineForDevice);
            this.GB_PhaseSameAsUplineForDeviceLayout.Location = new System.Drawing.Point(4, 222);
            this.GB_PhaseSameAsUplineForDeviceLayout.Margin = new System.Windows.Forms.Padding(1);
            this.GB_PhaseSameAsUplineForDeviceLayout.Name = "GB_PhaseSameAsUplineForDeviceLayout";
            this.GB_PhaseSameAsUplineForDeviceLayout.Size = new System.Drawing.Size(410, 56);
            this.GB_PhaseSameAsUplineForDeviceLayout.TabIndex = 59;
            this.GB_PhaseSameAsUplineForDeviceLayout.TabStop = false;
            this.GB_PhaseSameAsUplineForDeviceLayout.Visible = false;
            // 
            // Txt_PhaseSameAsUplineForDevice
            // 
            this.Txt_PhaseSameAsUplineForDevice.BackColor = System.Drawing.SystemColors.Control;
            this.Txt_PhaseSameAsUplineForDevice.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.Txt_PhaseSameAsUplineForDevice.Location = new System.Drawing.Point(27, 11);
            this.Txt_PhaseSameAsUplineForDevice.Name = "Txt_PhaseSameAsUplineForDevice";
            this.Txt_PhaseSameAsUplineForDevice.Size = new System.Drawing.Size(374, 40);
            this.Txt_PhaseSameAsUplineForDevice.TabIndex = 15;
            this.Txt_PhaseSameAsUplineForDevice.Text = "Click on this Radio Button and then press Select if you want the Phase Configurat" +
    "ion to be populated based on the upline conductor\'s phase.";
            // 
            // RB_PhaseSameAsUplineForDevice
            // 
            this.RB_PhaseSameAsUplineForDevice.AutoSize = true;
            this.RB_PhaseSameAsUplineForDevice.Enabled = false;
            this.RB_PhaseSameAsUplineForDevice.Location = new System.Drawing.Point(6, 11);
            this.RB_PhaseSameAsUplineForDevice.Name = "RB_PhaseSameAsUplineForDevice";
            this.RB_PhaseSameAsUplineForDevice.Size = new System.Drawing.Size(14, 13);
            this.RB_PhaseSameAsUplineForDevice.TabIndex = 16;
            this.RB_PhaseSameAsUplineForDevice.TabStop = true;
            this.RB_PhaseSameAsUplineForDevice.UseVisualStyleBackColor = true;
            this.RB_PhaseSameAsUplineForDevice.CheckedChanged += new System.EventHandler(this.RB_PhaseSameAsUplineForDevice_CheckedChanged);
            // 
            // frm_SetupHelp
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(418, 635);
            this.Controls.Add(this.GB_PhaseSameAsUplineForDeviceLayout);
            this.Controls.Add(this.RB_PickValue);
            this.Controls.Add(this.BtnCancel);
            this.Controls.Add(this.BtnSelect);
            this.Controls.Add(this.RichTextBox1);
            this.Controls.Add(this.GB_PhaseSameAsUplineLayout);
            this.Controls.Add(this.ListBox1);
            this.Controls.Add(this.GB_PhaseSameAsDescLayout);
            this.Controls.Add(this.GB_PhaseSameAsConLayout);
            this.Controls.Add(this.GB_SameAsCondLayout);
            this.Controls.Add(this.GB_DomainLayout);
            this.Controls.Add(this.GB_CapConnectionLayout);
            this.Controls.Add(this.GB_CapSwitchTypeLayout);
            this.Controls.Add(this.GB_SwStatusLayout);
            this.Controls.Add(this.GB_CapSwitchStatusLayout);
            this.Controls.Add(this.GB_RegControlLayout);
            this.Controls.Add(this.GB_ConTypeLayout);
            this.Controls.Add(this.GB_WyeDeltaLayout);
            this.Controls.Add(this.GB_LoadInterruptLayout);
            this.Controls.Add(this.GB_LoadLocationLayout);
            this.Controls.Add(this.GB_Reg1ph3phLayout);
            this.Controls.Add(this.GB_RegCodeLayout);
            this.Controls.Add(this.GB_SectionTypeLayout);
            this.Controls.Add(this.GB_TrueFalseLayout);
            this.Controls.Add(this.GB_LCPFieldLayout);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "frm_SetupHelp";
            this.Padding = new System.Windows.Forms.Padding(3);
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Setup....";
            this.Load += new System.EventHandler(this.frm_SetupHelp_Load);
            this.GB_DomainLayout.ResumeLayout(false);
            this.GB_DomainLayout.PerformLayout();
            this.GB_TrueFalseLayout.ResumeLayout(false);
            this.GB_TrueFalseLayout.PerformLayout();
            this.GB_SectionTypeLayout.ResumeLayout(false);
            this.GB_SectionTypeLayout.PerformLayout();
            this.GB_ConTypeLayout.ResumeLayout(false);
            this.GB_ConTypeLayout.PerformLayout();
            this.GB_SameAsCondLayout.ResumeLayout(false);
            this.GB_SameAsCondLayout.PerformLayout();
            this.GB_PhaseSameAsConLayout.ResumeLayout(false);
            this.GB_PhaseSameAsConLayout.PerformLayout();
            this.GB_WyeDeltaLayout.ResumeLayout(false);
            this.GB_WyeDeltaLayout.PerformLayout();
            this.GB_RegCodeLayout.ResumeLayout(false);
            this.GB_RegCodeLayout.PerformLayout();
            this.GB_LoadLocationLayout.ResumeLayout(false);
            this.GB_LoadLocationLayout.PerformLayout();
            this.GB_LoadInterruptLayout.ResumeLayout(false);
            this.GB_LoadInterruptLayout.PerformLayout();
            this.GB_Reg1ph3phLayout.ResumeLayout(false);
            this.GB_Reg1ph3phLayout.PerformLayout();
            this.GB_RegControlLayout.ResumeLayout(false);
            this.GB_RegControlLayout.PerformLayout();
            this.GB_CapSwitchStatusLayout.ResumeLayout(false);
            this.GB_CapSwitchStatusLayout.PerformLayout();
            this.GB_CapSwitchTypeLayout.ResumeLayout(false);
            this.GB_CapSwitchTypeLayout.PerformLayout();
            this.GB_CapConnectionLayout.ResumeLayout(false);
            this.GB_CapConnectionLayout.PerformLayout();
            this.GB_SwStatusLayout.ResumeLayout(false);
            this.GB_SwStatusLayout.PerformLayout();
            this.GB_PhaseSameAsDescLayout.ResumeLayout(false);
            this.GB_PhaseSameAsDescLayout.PerformLayout();
            this.GB_PhaseSameAsUplineLayout.ResumeLayout(false);
            this.GB_PhaseSameAsUplineLayout.PerformLayout();
            this.GB_LCPFieldLayout.ResumeLayout(false);
            this.GB_LCPFieldLayout.PerformLayout();
            this.GB_PhaseSameAsUplineForDeviceLayout.ResumeLayout(false);
            this.GB_PhaseSameAsUplineForDeviceLayout.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        private System.ComponentModel.Container components = null;
        internal System.Windows.Forms.RichTextBox RichTextBox1;
        internal System.Windows.Forms.ListBox ListBox1;
        internal System.Windows.Forms.Button BtnSelect;
        internal System.Windows.Forms.Button BtnCancel;
        internal System.Windows.Forms.RadioButton RB_SameAs;
        internal System.Windows.Forms.RadioButton RB_PickValue;
        internal System.Windows.Forms.RichTextBox Txt_SameAsCond;
        internal System.Windows.Forms.ComboBox CB_DomainName;
        internal System.Windows.Forms.ComboBox CB_DomainValue;
        internal System.Windows.Forms.CheckBox Chk_Domain;
        internal System.Windows.Forms.TextBox Lbl_DomainName;
        internal System.Windows.Forms.TextBox Lbl_DomainValue;
        internal System.Windows.Forms.RichTextBox Lbl_DomainCheckbox;
        internal System.Windows.Forms.TextBox Lbl_DomainDescription;
        internal System.Windows.Forms.RichTextBox Txt_PhaseSameAsConsumer;
        internal System.Windows.Forms.RadioButton RB_PhaseSameAsConsumer;
        internal System.Windows.Forms.CheckBox Chk_SectionType;
        internal System.Windows.Forms.TextBox Lbl_SectionTypeOH;
        internal System.Windows.Forms.TextBox Lbl_SectionTypeUG;
        internal System.Windows.Forms.TextBox Txt_SectionTypeOH;
        internal System.Windows.Forms.TextBox Txt_SectionTypeUG;
        internal System.Windows.Forms.RichTextBox Lbl_SectionTypeCheckbox;
        internal System.Windows.Forms.CheckBox Chk_TrueFalse;
        internal System.Windows.Forms.RichTextBox Lbl_TrueFalseCheckbox;
        internal System.Windows.Forms.TextBox Lbl_TrueFalse_True;
        internal System.Windows.Forms.TextBox Lbl_TrueFalse_False;
        internal System.Windows.Forms.TextBox Txt_TrueFalse_True;
        internal System.Windows.Forms.TextBox Txt_TrueFalse_False;
        internal System.Windows.Forms.RichTextBox Lbl_ConTypeCheckbox;
        internal System.Windows.Forms.CheckBox Chk_ConType;
        internal System.Windows.Forms.TextBox Lbl_ConType_Residential;
        internal System.Windows.Forms.TextBox Txt_ConType_Residential;
        internal System.Windows.Forms.TextBox Txt_ConType_SmallCommercial;
        internal System.Windows.Forms.TextBox Txt_ConType_LargeCommercial;
        internal System.Windows.Forms.TextBox Txt_ConType_LargePower;
        internal System.Windows.Forms.TextBox Txt_ConType_MotorLoad;
        internal System.Windows.Forms.TextBox Lbl_ConType_SmallCommercial;
        internal System.Windows.Forms.TextBox Lbl_ConType_LargeCommercial;
        internal System.Windows.Forms.TextBox Lbl_ConType_LargePower;
        internal System.Windows.Forms.TextBox Lbl_ConType_MotorLoad;
        internal System.Windows.Forms.GroupBox GB_DomainLayout;
        internal System.Windows.Forms.GroupBox GB_TrueFalseLayout;
        internal System.Windows.Forms.GroupBox GB_SectionTypeLayout;
        internal System.Windows.Forms.GroupBox GB_ConTypeLayout;
        internal System.Windows.Forms.GroupBox GB_SameAsCondLayout;
        internal System.Windows.Forms.GroupBox GB_PhaseSameAsConLayout;
        internal System.Windows.Forms.GroupBox GB_WyeDeltaLayout;
        internal System.Windows.Forms.RichTextBox Lbl_WyeDeltaCheckbox;
        internal System.Windows.Forms.CheckBox Chk_WyeDelta;
        internal System.Windows.Forms.TextBox Txt_WyeDeltaWye;
        internal System.Windows.Forms.TextBox Lbl_WyeDeltaDelta;
        internal System.Windows.Forms.TextBox Txt_WyeDeltaDelta;
        internal System.Windows.Forms.TextBox Lbl_WyeDeltaWye;
        internal System.Windows.Forms.GroupBox GB_RegCodeLayout;
        internal System.Windows.Forms.RichTextBox Lbl_RegCodeCheckbox;
        internal System.Windows.Forms.CheckBox Chk_RegCode;
        internal System.Windows.Forms.TextBox Txt_RegCodeRegulated;
        internal System.Windows.Forms.TextBox Lbl_RegCodeUnregulated;
        internal System.Windows.Forms.TextBox Txt_RegCodeUnregulated;
        internal System.Windows.Forms.TextBox Lbl_RegCodeRegulated;
        internal System.Windows.Forms.GroupBox GB_LoadLocationLayout;
        internal System.Windows.Forms.RichTextBox Lbl_LoadLocationCheckbox;
        internal System.Windows.Forms.CheckBox Chk_LoadLocation;
        internal System.Windows.Forms.TextBox Txt_LoadLocationUniform;
        internal System.Windows.Forms.TextBox Lbl_LoadLocationLoadEnd;
        internal System.Windows.Forms.TextBox Txt_LoadLocationLoadEnd;
        internal System.Windows.Forms.TextBox Lbl_LoadLocationUniform;
        internal System.Windows.Forms.TextBox Lbl_LoadLocationSourceEnd;
        internal System.Windows.Forms.TextBox Txt_LoadLocationSourceEnd;
        internal System.Windows.Forms.GroupBox GB_LoadInterruptLayout;
        internal System.Windows.Forms.TextBox Lbl_LoadInterruptNonInterruptible;
        internal System.Windows.Forms.TextBox Txt_LoadInterruptNonInterruptible;
        internal System.Windows.Forms.RichTextBox Lbl_LoadInterruptCheckbox;
        internal System.Windows.Forms.CheckBox Chk_LoadInterrupt;
        internal System.Windows.Forms.TextBox Txt_LoadInterruptGeneral;
        internal System.Windows.Forms.TextBox Lbl_LoadInterruptInterruptible;
        internal System.Windows.Forms.TextBox Txt_LoadInterruptInterruptible;
        internal System.Windows.Forms.TextBox Lbl_LoadInterruptGeneral;
        internal System.Windows.Forms.GroupBox GB_Reg1ph3phLayout;
        internal System.Windows.Forms.RichTextBox Lbl_Reg1ph3phCheckbox;
        internal System.Windows.Forms.CheckBox Chk_Reg1ph3ph;
        internal System.Windows.Forms.TextBox Txt_Reg1ph3ph1ph;
        internal System.Windows.Forms.TextBox Lbl_Reg1ph3ph3ph;
        internal System.Windows.Forms.TextBox Txt_Reg1ph3ph3ph;
        internal System.Windows.Forms.TextBox Lbl_Reg1ph3ph1ph;
        internal System.Windows.Forms.GroupBox GB_RegControlLayout;
        internal System.Windows.Forms.RichTextBox Lbl_RegControlCheckbox;
        internal System.Windows.Forms.CheckBox Chk_RegControl;
        internal System.Windows.Forms.TextBox Txt_RegControlIndependent;
        internal System.Windows.Forms.TextBox Txt_RegControlAPhase;
        internal System.Windows.Forms.TextBox Txt_RegControlBPhase;
        internal System.Windows.Forms.TextBox Txt_RegControlCPhase;
        internal System.Windows.Forms.TextBox Lbl_RegControlIndependent;
        internal System.Windows.Forms.TextBox Lbl_RegControlAPhase;
        internal System.Windows.Forms.TextBox Lbl_RegControlBPhase;
        internal System.Windows.Forms.TextBox Lbl_RegControlCPhase;
        internal System.Windows.Forms.GroupBox GB_CapSwitchStatusLayout;
        internal System.Windows.Forms.RichTextBox Lbl_CapSwitchStatusCheckbox;
        internal System.Windows.Forms.CheckBox Chk_CapSwitchStatus;
        internal System.Windows.Forms.TextBox Txt_CapSwitchStatusDisconnected;
        internal System.Windows.Forms.TextBox Txt_CapSwitchStatusOn;
        internal System.Windows.Forms.TextBox Txt_CapSwitchStatusOff;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchStatusDisconnected;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchStatusOn;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchStatusOff;
        internal System.Windows.Forms.GroupBox GB_CapSwitchTypeLayout;
        internal System.Windows.Forms.RichTextBox Lbl_CapSwitchTypeCheckbox;
        internal System.Windows.Forms.CheckBox Chk_CapSwitchType;
        internal System.Windows.Forms.TextBox Txt_CapSwitchTypeManual;
        internal System.Windows.Forms.TextBox Txt_CapSwitchTypeVoltage;
        internal System.Windows.Forms.TextBox Txt_CapSwitchTypeCurrent;
        internal System.Windows.Forms.TextBox Txt_CapSwitchTypeReactiveAmps;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchTypeManual;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchTypeVoltage;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchTypeCurrent;
        internal System.Windows.Forms.TextBox Lbl_CapSwitchTypeReactiveAmps;
        internal System.Windows.Forms.GroupBox GB_CapConnectionLayout;
        internal System.Windows.Forms.RichTextBox Lbl_CapConnectionCheckbox;
        internal System.Windows.Forms.CheckBox Chk_CapConnection;
        internal System.Windows.Forms.TextBox Txt_CapConnectionShuntWye;
        internal System.Windows.Forms.TextBox Txt_CapConnectionShuntDelta;
        internal System.Windows.Forms.TextBox Txt_CapConnectionShuntSameAsParent;
        internal System.Windows.Forms.TextBox Txt_CapConnectionSeries;
        internal System.Windows.Forms.TextBox Lbl_CapConnectionShuntWye;
        internal System.Windows.Forms.TextBox Lbl_CapConnectionShuntDelta;
        internal System.Windows.Forms.TextBox Lbl_CapConnectionShuntSameAsParent;
        internal System.Windows.Forms.TextBox Lbl_CapConnectionSeries;
        internal System.Windows.Forms.GroupBox GB_SwStatusLayout;
        internal System.Windows.Forms.RichTextBox Lbl_SwStatusCheckbox;
        internal System.Windows.Forms.CheckBox Chk_SwStatus;
        internal System.Windows.Forms.TextBox Txt_SwStatusOpen;
        internal System.Windows.Forms.TextBox Txt_SwStatusClosed;
        internal System.Windows.Forms.TextBox Txt_SwStatusLooped;
        internal System.Windows.Forms.TextBox Lbl_SwStatusOpen;
        internal System.Windows.Forms.TextBox Lbl_SwStatusClosed;
        internal System.Windows.Forms.TextBox Lbl_SwStatusLooped;
        internal System.Windows.Forms.GroupBox GB_PhaseSameAsDescLayout;
        internal System.Windows.Forms.RichTextBox Txt_PhaseSameAsDescription;
        internal System.Windows.Forms.RadioButton RB_PhaseSameAsDescription;
        internal System.Windows.Forms.GroupBox GB_PhaseSameAsUplineLayout;
        internal System.Windows.Forms.RichTextBox Txt_PhaseSameAsUpline;
        internal System.Windows.Forms.RadioButton RB_PhaseSameAsUpline;
        internal System.Windows.Forms.GroupBox GB_LCPFieldLayout;
        internal System.Windows.Forms.RichTextBox Lbl_LCPNameCheckbox;
        internal System.Windows.Forms.TextBox Lbl_LCPField;
        internal System.Windows.Forms.CheckBox Chk_LCPField;
        internal System.Windows.Forms.ComboBox CB_LCPField;
        internal System.Windows.Forms.GroupBox GB_PhaseSameAsUplineForDeviceLayout;
        internal System.Windows.Forms.RichTextBox Txt_PhaseSameAsUplineForDevice;
        internal System.Windows.Forms.RadioButton RB_PhaseSameAsUplineForDevice;


        #region Global_Variables
        private frm_GIS_EA_Conversion m_mycallerMapSetupHelp;


        private string mLayerName;
        private string mFieldDescription;


        private bool mIsLayer;
        private bool mSameAsCond;
        private bool mPhaseSameAsConsumer;
        private bool mSectionTypeLayout;
        private bool mTrueFalseLayout;
        private bool mConTypeLayout;
        private bool mWyeDeltaLayout;
        private bool mRegCodeLayout;
        private bool mLoadLocationLayout;
        private bool mLoadInterruptLayout;
        private bool mReg1ph3phLayout;
        private bool mRegControlLayout;
        private bool mCapSwitchTypeLayout;
        private bool mCapSwitchStatusLayout;
        private bool mCapConnectionLayout;
        private bool mSwStatusLayout;
        private bool mPhaseSameAsDescription;
        private bool mPhaseSameAsUpline;
        private bool mLCPField;
        private bool mPhaseOptions;
        #endregion
        #region FormLoad
        /// <summary>
        /// Configures the dialog from the flags the caller sets before showing it. IsLayer chooses
        /// between listing layers and listing the fields of LayerName. After that, only the first
        /// true layout flag in this order is applied; any later true flags are ignored. With no
        /// layout flag set, the plain pick-from-list radio button is checked.
        /// </summary>
        private void frm_SetupHelp_Load(System.Object sender, System.EventArgs e)
        {


            if (this.mIsLayer)
            {
                //load front form with layers
                FillLayerList();
                // 225 leaves room for the 199-high group box placed at y=403 under the list. The
                // 420 height used for the field list overruns that spot, which is fine only while
                // no bottom group is shown.
                ListBox1.Height = 225;
                Chk_Domain.Enabled = true;
                GB_DomainLayout.Visible = true;
            }

            else
            {
                //load front form with fields
                FillFieldList();
                ListBox1.Height = 420;
            }

            if (this.mSameAsCond == true)
            {
                SameAsCondLoadLayout();
            }
            else if (this.mPhaseSameAsConsumer == true)
            {
                PhaseSameAsConsumerLoadLayout();
            }
            else if (this.mSectionTypeLayout == true)
            {
                SectionTypeLoadLayout();
            }
            else if (this.mLCPField == true)
            {
                LCPFieldLoadLayout();
            }
            else if (this.mTrueFalseLayout == true)
            {
                TrueFalseLoadLayout();
            }
            else if (this.mConTypeLayout == true)
            {
                ConTypeLoadLayout();
            }
            else if (this.mWyeDeltaLayout == true)
            {
                WyeDeltaLoadLayout();
            }
            else if (this.mRegCodeLayout == true)
            {
                RegCodeLoadLayout();
            }
            else if (this.mLoadLocationLayout == true)
            {
                LoadLocationLoadLayout();
            }
            else if (this.mLoadInterruptLayout == true)
            {
                LoadInterruptLoadLayout();
            }
            else if (this.mReg1ph3phLayout == true)
            {
                Reg1ph3phLoadLayout();
            }
            else if (this.mRegControlLayout == true)
            {
                RegControlLoadLayout();
            }
            else if (this.mCapSwitchTypeLayout == true)
            {
                CapSwitchTypeLoadLayout();
            }
            else if (this.mCapSwitchStatusLayout == true)
            {
                CapSwitchStatusLoadLayout();
            }
            else if (this.mCapConnectionLayout == true)
            {
                CapConnectionLoadLayout();
            }
            else if (this.mSwStatusLayout == true)
            {
                SwStatusLoadLayout();
            }
            else if (this.mPhaseSameAsDescription == true)
            {
                PhaseSameAsDescriptionLoadLayout();
            }
            else if (this.mPhaseSameAsUpline == true)
            {
                PhaseSameAsUplineLoadLayout();
            }
            else if (this.mPhaseOptions == true)
            {
                PhaseOptionsLoadLayout();
            }
            else
            {
                // RB_PickValue is hidden in this case, but checking it runs its handler, which
                // enables the list and clears the other options.
                RB_PickValue.Checked = true;
            }
            
            FillDescription();
        }

        /// <summary>
        /// Lists the field names of the first map layer whose name equals LayerName. If no layer
        /// matches, the list stays empty and no message is shown. The cast to IDisplayTable throws
        /// if the matching layer does not implement it.
        /// </summary>
        private void FillFieldList()
        {
            DataSetSetupHelp pDataSet = new DataSetSetupHelp();
            //Set current map and layer file so that it accesses the topmost layer
            mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
            mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;

            for (int i = 0; i <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; i++)
            {
                ESRI.ArcGIS.Carto.ILayer pLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);

                //Compare the layer name to the requested layer to see if they match
                if (pLayer.Name == mLayerName)
                {
                    //Set layer
                    ESRI.ArcGIS.Carto.IDisplayTable pFeatureLayer = (ESRI.ArcGIS.Carto.IDisplayTable)pLayer;
                    int fieldCount = pFeatureLayer.DisplayTable.Fields.FieldCount;

                    ListBox1.BeginUpdate();

                    for (int j = 0; j <= fieldCount - 1; j++)
                    {
                        ESRI.ArcGIS.Geodatabase.IField pField = pFeatureLayer.DisplayTable.Fields.get_Field(j);
                        // The DataSet rows mirror the list items but are not read again in this
                        // method.
                        DataRow dr = pDataSet.tbl_Help.NewRow();
                        dr[0] = pField.Name;
                        //get the Field Name
                        ListBox1.Items.Add(dr[0].ToString());
                        pDataSet.tbl_Help.Rows.Add(dr);
                    }

                    ListBox1.EndUpdate();
                    break;
                }
            }
        }

        /// <summary>
        /// The last element returned by GetLayerNames is skipped, because the loop stops one before
        /// GetUpperBound. It therefore assumes the array ends with one slot that is not a layer. An
        /// empty first name is taken to mean no feature layers.
        /// </summary>
        private void FillLayerList()
        {
            DataSetSetupHelp pDataSet = new DataSetSetupHelp();
            string[] layerNames = mdl_GIS_EA_Globals.GetLayerNames();
            if (!(layerNames[0] == ""))
            {
                int upperBoundLayer = layerNames.GetUpperBound(0);
                ListBox1.BeginUpdate();
                for (int k = 0; k <= upperBoundLayer - 1; k++)
                {
                    DataRow dr = pDataSet.tbl_Help.NewRow();
                    dr[0] = layerNames[k];
                    //get the Layer Name
                    ListBox1.Items.Add(dr[0].ToString());
                    pDataSet.tbl_Help.Rows.Add(dr);
                }
                ListBox1.EndUpdate();
            }

            else
            {
                NoFeatureLayersFound();
            }

        }

        private void FillDescription()
        {
            RichTextBox1.Text = mFieldDescription;
        }
        #endregion FormLoad

        #region BasicControlActions

        /// <summary>
        /// Any change of list selection resets both combo panels and unchecks their boxes. This
        /// keeps a field or coded value from a previously selected layer from being returned with
        /// the new one.
        /// </summary>
        private void ListBox1_SelectedValueChanged(System.Object sender, System.EventArgs e)
        {
            CB_DomainName.Items.Clear();
            CB_DomainName.Text = "";
            CB_DomainValue.Items.Clear();
            CB_DomainValue.Text = "";
            CB_LCPField.Items.Clear();
            CB_LCPField.Text = "";

            CB_DomainName.Enabled = false;
            CB_DomainValue.Enabled = false;
            Chk_Domain.Checked = false;

            CB_LCPField.Enabled = false;
            Chk_LCPField.Checked = false;

        }

        /// <summary>
        /// Picking from the list turns off every derive-from-related-record option. The dialog uses
        /// separate group boxes, so radio buttons in different containers do not exclude each other
        /// automatically.
        /// </summary>
        private void RB_PickValue_CheckedChanged(object sender, System.EventArgs e)
        {
            if (RB_PickValue.Checked == true)
            {
                ListBox1.Enabled = true;
                RB_SameAs.Checked = false;

                RB_PhaseSameAsConsumer.Checked = false;
                RB_PhaseSameAsDescription.Checked = false;
                RB_PhaseSameAsUpline.Checked = false;
                RB_PhaseSameAsUplineForDevice.Checked = false;
            }
        }

        #endregion BasicControlActions

        #region Domain Crossover

        /// <summary>
        /// The domain panel applies only in layer mode and needs a layer selected first. Without
        /// one, the box is unchecked again, which re-enters this handler along its unchecked
        /// branch.
        /// </summary>
        private void Chk_Domain_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_Domain.Checked == true)
            {
                if (this.mIsLayer)
                {
                    if (!(ListBox1.SelectedItem == null))
                    {
                        CB_DomainName.Enabled = true;
                        CB_DomainValue.Enabled = true;
                        //Fill the CB_DomainName
                        FillFieldListDomain();
                    }

                    else
                    {
                        NoSelection();
                        Chk_Domain.Checked = false;
                    }
                }
            }

            else
            {
                //since they unchecked the checkbox, clear form
                CB_DomainName.Text = "";
                CB_DomainValue.Text = "";

                CB_DomainName.Enabled = false;
                CB_DomainValue.Enabled = false;
            }
        }

        /// <summary>
        /// Fills the field combo from the first map layer whose name equals the layer selected in
        /// the list. Failures are reduced to a generic message.
        /// </summary>
        private void FillFieldListDomain()
        {
            //Gets the Field Names from the Selected Layer in ListBox1 for the combo box
            try
            {
                //Set current map and layer file so that it accesses the topmost layer
                mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                ESRI.ArcGIS.Carto.IDisplayTable pFeatureLayer;
                string selectedLayer = ListBox1.SelectedItem.ToString();


                for (int i = 0; i <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; i++)
                {
                    ESRI.ArcGIS.Carto.ILayer pLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);

                    //Compare the selected item in combo box to the layer file to see if they match
                    if (pLayer.Name == selectedLayer)
                    {
                        //Set layer
                        pFeatureLayer = (ESRI.ArcGIS.Carto.IDisplayTable)pLayer;
                        int fieldCount = pFeatureLayer.DisplayTable.Fields.FieldCount;

                        //populate the combo box with field names from the selected layer/feature class
                        CB_DomainName.Items.Clear();
                        CB_DomainName.BeginUpdate();
                        for (int j = 0; j <= fieldCount - 1; j++)
                        {
                            //Get Field Names
                            ESRI.ArcGIS.Geodatabase.IField pField = pFeatureLayer.DisplayTable.Fields.get_Field(j);
                            CB_DomainName.Items.Add(pField.Name.ToString());
                        }
                        CB_DomainName.EndUpdate();
                        break;
                    }
                }
            }

            catch (Exception)
            {
                System.Windows.Forms.MessageBox.Show("Error: FillFieldListDomain");
            }
        }

        /// <summary>
        /// Fills the value combo with either the field's coded-value domain or, for the subtype
        /// field, the feature class subtypes. Both use the "code (name)" format that
        /// BtnSelect_Click splits on " (". Any other field shows the no-coded-value message and
        /// empties the value combo.
        /// </summary>
        private void CB_DomainName_SelectedValueChanged(System.Object sender, System.EventArgs e)
        {
            //Gets the Domain values based on the Layer and Field Name chosen and
            //populates the listbox with the domain values
            ESRI.ArcGIS.Carto.IDisplayTable pFeatureLayer;
            ESRI.ArcGIS.Carto.IFeatureLayer lyr;
            ESRI.ArcGIS.Geodatabase.ISubtypes pStbxSubtype;
            ESRI.ArcGIS.Geodatabase.IEnumSubtype pEnumSubtype;
            int FCsubtypeVal;
            string FCsubtypeName;
            int fieldIndex;
            ESRI.ArcGIS.Geodatabase.IField pField;
            ESRI.ArcGIS.Geodatabase.IDomain pDomain;


            try
            {
                //Set current map and layer file so that it accesses the topmost layer
                mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                string selectedLayer = ListBox1.SelectedItem.ToString();
                // SelectedItem is null when the items are cleared, so the ToString call throws and
                // falls through to the catch message.
                string selectedField = CB_DomainName.SelectedItem.ToString();

                for (int i = 0; i <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; i++)
                {
                    ESRI.ArcGIS.Carto.ILayer pLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);

                    //Compare the selected item in combo box to the layer file to see if they match
                    if (pLayer.Name == selectedLayer)
                    {
                        //Set layer
                        pFeatureLayer = (ESRI.ArcGIS.Carto.IDisplayTable)pLayer;
                        // FindField returns -1 for an unknown name. get_Field(-1) then throws,
                        // which is reported by the catch.
                        fieldIndex = pFeatureLayer.DisplayTable.Fields.FindField(selectedField);
                        pField = pFeatureLayer.DisplayTable.Fields.get_Field(fieldIndex);

                        pDomain = pField.Domain;

                        if (!(pDomain == null))
                        {
                            if (pDomain is ICodedValueDomain)
                            {

                                FillCodedValueList((ICodedValueDomain)pDomain);
                                // A coded-value domain wins, so subtypes are not checked for a
                                // field that has one.
                                return;
                            }
                        }

                        // The domain check above works for any IDisplayTable, but reaching
                        // subtypes needs the layer to be an IFeatureLayer. Other layer types throw
                        // here and end in the catch.
                        lyr = (ESRI.ArcGIS.Carto.IFeatureLayer)pLayer;
                        pStbxSubtype = (ESRI.ArcGIS.Geodatabase.ISubtypes)lyr.FeatureClass;

                        if (pStbxSubtype.HasSubtype)
                        {
                            if (pStbxSubtype.SubtypeFieldName == pField.Name)
                            {
                                //populate the combo box with Domain values from the selected field/domain
                                CB_DomainValue.Items.Clear();
                                CB_DomainValue.BeginUpdate();
                                pEnumSubtype = pStbxSubtype.Subtypes;
                                FCsubtypeName = pEnumSubtype.Next(out FCsubtypeVal);
                                // IEnumSubtype.Next returns a null name once the subtypes are
                                // exhausted.
                                while (!(FCsubtypeName == null))
                                {
                                    CB_DomainValue.Items.Add(FCsubtypeVal.ToString() + " (" + FCsubtypeName + ")");
                                    FCsubtypeName = pEnumSubtype.Next(out FCsubtypeVal);
                                }
                                CB_DomainValue.EndUpdate();
                                return;
                            }
                        }
                        NoCodedDomain();
                        CB_DomainValue.Items.Clear();
                        CB_DomainValue.Text = "";
                        return;
                    }
                }
                // Reached only when no map layer matches the selected name.
                NoCodedDomain();
                CB_DomainValue.Items.Clear();
                CB_DomainValue.Text = "";
            }

            catch (Exception)
            {
                System.Windows.Forms.MessageBox.Show("Error: CB_DomainName_SelectedValueChanged");
            }

        }

        /// <summary>
        /// Lists each coded value as "value (name)" in domain order. Only the part before " (" is
        /// returned to the caller, so a value that itself contains " (" would be cut short.
        /// </summary>
        private void FillCodedValueList(ESRI.ArcGIS.Geodatabase.ICodedValueDomain pCVD)
        {
            try
            {
                CB_DomainValue.Items.Clear();
                CB_DomainValue.BeginUpdate();
                for (int j = 0; j <= pCVD.CodeCount - 1; j++)
                {
                    //get the coded Value names
                    CB_DomainValue.Items.Add(pCVD.get_Value(j).ToString() + " (" + pCVD.get_Name(j).ToString() + ")");

                }
                CB_DomainValue.EndUpdate();
            }

            catch (Exception)
            {
                System.Windows.Forms.MessageBox.Show("Error: FillCodedValueList");
            }
        }
        #endregion Domain Crossover

        #region TrueFalse Crossover

        private void TrueFalseLoadLayout()
        {
            ListBox1.Height = 225;
            GB_TrueFalseLayout.Visible = true;
            Chk_TrueFalse.Enabled = true;
        }

        /// <summary>
        /// All keyword category checkboxes follow the same rule: the text boxes open only when a
        /// list item is selected, and otherwise the box is unchecked again.
        /// </summary>
        private void Chk_TrueFalse_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_TrueFalse.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_TrueFalse_True.Enabled = true;
                    Txt_TrueFalse_False.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_TrueFalse.Checked = false;
                }
            }

            else
            {
                Txt_TrueFalse_True.Enabled = false;
                Txt_TrueFalse_False.Enabled = false;
            }
        }
        #endregion TrueFalse Crossover

        #region WyeDelta Crossover

        private void WyeDeltaLoadLayout()
        {
            ListBox1.Height = 225;
            GB_WyeDeltaLayout.Visible = true;
            Chk_WyeDelta.Enabled = true;
        }

        private void Chk_WyeDelta_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_WyeDelta.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_WyeDeltaWye.Enabled = true;
                    Txt_WyeDeltaDelta.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_WyeDelta.Checked = false;
                }
            }

            else
            {
                Txt_WyeDeltaWye.Enabled = false;
                Txt_WyeDeltaDelta.Enabled = false;
            }
        }
        #endregion WyeDelta Crossover

        #region RegCode Crossover

        private void RegCodeLoadLayout()
        {
            ListBox1.Height = 225;
            GB_RegCodeLayout.Visible = true;
            Chk_RegCode.Enabled = true;
        }

        private void Chk_RegCode_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_RegCode.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_RegCodeRegulated.Enabled = true;
                    Txt_RegCodeUnregulated.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_RegCode.Checked = false;
                }
            }

            else
            {
                Txt_RegCodeRegulated.Enabled = false;
                Txt_RegCodeUnregulated.Enabled = false;
            }
        }
        #endregion RegCode Crossover

        #region LCPField Crossover

        private void LCPFieldLoadLayout()
        {
            ListBox1.Height = 225;
            Chk_LCPField.Enabled = true;
            GB_LCPFieldLayout.Visible = true;
        }

        /// <summary>
        /// Unlike the other category checks, this one warns with the field-combo message when the
        /// list has no selection.
        /// </summary>
        private void Chk_LCPField_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_LCPField.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    CB_LCPField.Enabled = true;
                    //Fill the CB_LCPField
                    FillFieldListLCP();
                }

                else
                {
                    NoFieldSelected();
                    Chk_LCPField.Checked = false;
                }
            }

            else
            {
                CB_LCPField.Enabled = false;
            }
        }

        /// <summary>
        /// Fills the LCP combo from the fields of LayerName, not from the list selection. The list
        /// in field mode already shows these same fields.
        /// </summary>
        private void FillFieldListLCP()
        {
            //Gets the Field Names from the current layer for the combo box
            try
            {
                //Set current map and layer file so that it accesses the topmost layer
                mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                ESRI.ArcGIS.Carto.IDisplayTable pFeatureLayer;
                for (int i = 0; i <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; i++)
                {
                    ESRI.ArcGIS.Carto.ILayer pLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);

                    //Compare the layer name to the requested layer to see if they match
                    if (pLayer.Name == this.mLayerName)
                    {
                        //Set layer
                        pFeatureLayer = (ESRI.ArcGIS.Carto.IDisplayTable)pLayer;
                        int fieldCount = pFeatureLayer.DisplayTable.Fields.FieldCount;

                        //populate the combo box with field names from the selected layer/feature class
                        CB_LCPField.Items.Clear();
                        CB_LCPField.BeginUpdate();
                        for (int j = 0; j <= fieldCount - 1; j++)
                        {
                            //Get Field Names
                            ESRI.ArcGIS.Geodatabase.IField pField = pFeatureLayer.DisplayTable.Fields.get_Field(j);
                            CB_LCPField.Items.Add(pField.Name.ToString());
                        }
                        CB_LCPField.EndUpdate();
                        break;
                    }
                }
            }

            catch (Exception)
            {
                System.Windows.Forms.MessageBox.Show("Error: FillFieldListLCP");
            }
        }
        #endregion LCPField Crossover

        #region SectionType Crossover

        private void SectionTypeLoadLayout()
        {
            ListBox1.Height = 225;
            GB_SectionTypeLayout.Visible = true;
            Chk_SectionType.Enabled = true;
        }

        private void Chk_SectionType_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_SectionType.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_SectionTypeOH.Enabled = true;
                    Txt_SectionTypeUG.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_SectionType.Checked = false;
                }
            }

            else
            {
                Txt_SectionTypeOH.Enabled = false;
                Txt_SectionTypeUG.Enabled = false;
            }
        }
        #endregion SectionType Crossover

        #region SameAsCond Crossover

        private void SameAsCondLoadLayout()
        {
            // The list moves down by the 56-high option group at y=166 and grows by 149 to fill
            // the space left unused because no bottom group is shown.
            ListBox1.Height = 225 + 149;
            ListBox1.Top = 174 + 56;
            ListBox1.Left = 31;
            GB_SameAsCondLayout.Visible = true;
            RB_SameAs.Enabled = true;

            RB_PickValue.Visible = true;
            RB_PickValue.Enabled = true;
            RB_PickValue.Checked = true;
        }

        /// <summary>
        /// Choosing the derived option clears and disables the list, because BtnSelect_Click
        /// returns a list selection ahead of any radio button.
        /// </summary>
        private void RB_SameAs_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            if (RB_SameAs.Checked == true)
            {
                ListBox1.ClearSelected();
                ListBox1.Enabled = false;
                RB_PickValue.Checked = false;
            }
        }
        #endregion SameAsCond Crossover

        #region PhaseSameAsConsumer Crossover

        private void PhaseSameAsConsumerLoadLayout()
        {
            ListBox1.Height = 225 + 149;
            ListBox1.Top = 174 + 56;
            ListBox1.Left = 31;
            GB_PhaseSameAsConLayout.Visible = true;
            RB_PhaseSameAsConsumer.Enabled = true;

            RB_PickValue.Visible = true;
            RB_PickValue.Enabled = true;
            RB_PickValue.Checked = true;
        }

        private void RB_PhaseSameAsConsumer_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            if (RB_PhaseSameAsConsumer.Checked == true)
            {
                ListBox1.ClearSelected();
                ListBox1.Enabled = false;
                RB_PickValue.Checked = false;
            }
        }
        #endregion PhaseSameAsConsumer Crossover

        #region LoadLocation Crossover

        private void LoadLocationLoadLayout()
        {
            ListBox1.Height = 225;
            GB_LoadLocationLayout.Visible = true;
            Chk_LoadLocation.Enabled = true;
        }

        private void Chk_LoadLocation_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_LoadLocation.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_LoadLocationUniform.Enabled = true;
                    Txt_LoadLocationLoadEnd.Enabled = true;
                    Txt_LoadLocationSourceEnd.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_LoadLocation.Checked = false;
                }
            }

            else
            {
                Txt_LoadLocationUniform.Enabled = false;
                Txt_LoadLocationLoadEnd.Enabled = false;
                Txt_LoadLocationSourceEnd.Enabled = false;
            }
        }
        #endregion LoadLocation Crossover

        #region LoadInterrupt Crossover

        private void LoadInterruptLoadLayout()
        {
            ListBox1.Height = 225;
            GB_LoadInterruptLayout.Visible = true;
            Chk_LoadInterrupt.Enabled = true;
        }

        private void Chk_LoadInterrupt_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_LoadInterrupt.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_LoadInterruptGeneral.Enabled = true;
                    Txt_LoadInterruptInterruptible.Enabled = true;
                    Txt_LoadInterruptNonInterruptible.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_LoadInterrupt.Checked = false;
                }
            }

            else
            {
                Txt_LoadInterruptGeneral.Enabled = false;
                Txt_LoadInterruptInterruptible.Enabled = false;
                Txt_LoadInterruptNonInterruptible.Enabled = false;
            }
        }
        #endregion LoadInterrupt Crossover

        #region ConType Crossover

        private void ConTypeLoadLayout()
        {
            ListBox1.Height = 225;
            GB_ConTypeLayout.Visible = true;
            Chk_ConType.Enabled = true;
        }

        private void Chk_ConType_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_ConType.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_ConType_Residential.Enabled = true;
                    Txt_ConType_SmallCommercial.Enabled = true;
                    Txt_ConType_LargeCommercial.Enabled = true;
                    Txt_ConType_LargePower.Enabled = true;
                    Txt_ConType_MotorLoad.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_ConType.Checked = false;
                }
            }

            else
            {
                Txt_ConType_Residential.Enabled = false;
                Txt_ConType_SmallCommercial.Enabled = false;
                Txt_ConType_LargeCommercial.Enabled = false;
                Txt_ConType_LargePower.Enabled = false;
                Txt_ConType_MotorLoad.Enabled = false;
            }
        }

        /// <summary>
        /// Normalizes a comma-separated keyword list by trimming spaces around each entry, e.g. "
        /// OH , Overhead" becomes "OH,Overhead". Empty input returns "", which BtnSelect_Click
        /// treats as "no values given". A single value without a comma is only trimmed. Empty
        /// entries such as "A,,B" are kept, so the result is "A,,B". On any exception the error is
        /// shown and "" is returned.
        /// </summary>
        private string ConcatTypes(string OriginalString)
        {
            try
            {
                if (OriginalString == "")
                {
                    return "";
                }
                else
                {
                    string OC = ",";
                    string tempFind = OriginalString;
                    int position = tempFind.IndexOf(OC);
                    if (position != -1)
                    {
                        //trim spaces between , here
                        string[] A = Microsoft.VisualBasic.Strings.Split(OriginalString, ",", -1, Microsoft.VisualBasic.CompareMethod.Text);
                        for (int k = 0; k <= A.Length - 1; k++)
                        {
                            A[k] = Microsoft.VisualBasic.Strings.Trim(A[k]);
                        }
                        string B = Microsoft.VisualBasic.Strings.Join(A, ",");
                        return B;
                    }
                    else
                    {
                        string B = Microsoft.VisualBasic.Strings.Trim(OriginalString);
                        return B;
                    }
                }
            }

            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("ConcatTypes " + ex.Message);
            }

            return "";
        }
        #endregion ConType Crossover

        #region Reg1ph3ph Crossover

        private void Reg1ph3phLoadLayout()
        {
            ListBox1.Height = 225;
            GB_Reg1ph3phLayout.Visible = true;
            Chk_Reg1ph3ph.Enabled = true;
        }

        private void Chk_Reg1ph3ph_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_Reg1ph3ph.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_Reg1ph3ph1ph.Enabled = true;
                    Txt_Reg1ph3ph3ph.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_Reg1ph3ph.Checked = false;
                }
            }

            else
            {
                Txt_Reg1ph3ph1ph.Enabled = false;
                Txt_Reg1ph3ph3ph.Enabled = false;
            }
        }
        #endregion Reg1ph3ph Crossover

        #region RegControl Crossover

        private void RegControlLoadLayout()
        {
            ListBox1.Height = 225;
            GB_RegControlLayout.Visible = true;
            Chk_RegControl.Enabled = true;
        }

        private void Chk_RegControl_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_RegControl.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_RegControlIndependent.Enabled = true;
                    Txt_RegControlAPhase.Enabled = true;
                    Txt_RegControlBPhase.Enabled = true;
                    Txt_RegControlCPhase.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_RegControl.Checked = false;
                }
            }

            else
            {
                Txt_RegControlIndependent.Enabled = false;
                Txt_RegControlAPhase.Enabled = false;
                Txt_RegControlBPhase.Enabled = false;
                Txt_RegControlCPhase.Enabled = false;
            }
        }
        #endregion RegControl Crossover

        #region CapSwitchType Crossover

        private void CapSwitchTypeLoadLayout()
        {
            ListBox1.Height = 225;
            GB_CapSwitchTypeLayout.Visible = true;
            Chk_CapSwitchType.Enabled = true;
        }

        private void Chk_CapSwitchType_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_CapSwitchType.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_CapSwitchTypeManual.Enabled = true;
                    Txt_CapSwitchTypeVoltage.Enabled = true;
                    Txt_CapSwitchTypeCurrent.Enabled = true;
                    Txt_CapSwitchTypeReactiveAmps.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_CapSwitchType.Checked = false;
                }
            }

            else
            {
                Txt_CapSwitchTypeManual.Enabled = false;
                Txt_CapSwitchTypeVoltage.Enabled = false;
                Txt_CapSwitchTypeCurrent.Enabled = false;
                Txt_CapSwitchTypeReactiveAmps.Enabled = false;
            }
        }
        #endregion CapSwitchType Crossover

        #region CapSwitchStatus Crossover

        private void CapSwitchStatusLoadLayout()
        {
            ListBox1.Height = 225;
            GB_CapSwitchStatusLayout.Visible = true;
            Chk_CapSwitchStatus.Enabled = true;
        }

        private void Chk_CapSwitchStatus_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_CapSwitchStatus.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_CapSwitchStatusDisconnected.Enabled = true;
                    Txt_CapSwitchStatusOn.Enabled = true;
                    Txt_CapSwitchStatusOff.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_CapSwitchStatus.Checked = false;
                }
            }

            else
            {
                Txt_CapSwitchStatusDisconnected.Enabled = false;
                Txt_CapSwitchStatusOn.Enabled = false;
                Txt_CapSwitchStatusOff.Enabled = false;
            }
        }
        #endregion CapSwitchStatus Crossover

        #region CapConnection Crossover

        private void CapConnectionLoadLayout()
        {
            ListBox1.Height = 225;
            GB_CapConnectionLayout.Visible = true;
            Chk_CapConnection.Enabled = true;
        }

        private void Chk_CapConnection_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_CapConnection.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_CapConnectionShuntWye.Enabled = true;
                    Txt_CapConnectionShuntDelta.Enabled = true;
                    Txt_CapConnectionShuntSameAsParent.Enabled = true;
                    Txt_CapConnectionSeries.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_CapConnection.Checked = false;
                }
            }

            else
            {
                Txt_CapConnectionShuntWye.Enabled = false;
                Txt_CapConnectionShuntDelta.Enabled = false;
                Txt_CapConnectionShuntSameAsParent.Enabled = false;
                Txt_CapConnectionSeries.Enabled = false;
            }
        }
        #endregion CapConnection Crossover

        #region SwStatus Crossover

        private void SwStatusLoadLayout()
        {
            ListBox1.Height = 225;
            GB_SwStatusLayout.Visible = true;
            Chk_SwStatus.Enabled = true;
        }

        private void Chk_SwStatus_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Chk_SwStatus.Checked == true)
            {
                if (!(ListBox1.SelectedItem == null))
                {
                    Txt_SwStatusOpen.Enabled = true;
                    Txt_SwStatusClosed.Enabled = true;
                    Txt_SwStatusLooped.Enabled = true;
                }

                else
                {
                    NoSelection();
                    Chk_SwStatus.Checked = false;
                }
            }

            else
            {
                Txt_SwStatusOpen.Enabled = false;
                Txt_SwStatusClosed.Enabled = false;
                Txt_SwStatusLooped.Enabled = false;
            }
        }
        #endregion SwStatus Crossover

        #region PhaseSameAsUpline Crossover

        private void PhaseSameAsUplineLoadLayout()
        {
            ListBox1.Height = 225 + 149;
            ListBox1.Top = 174 + 56;
            ListBox1.Left = 31;
            GB_PhaseSameAsUplineLayout.Visible = true;
            RB_PhaseSameAsUpline.Enabled = true;

            RB_PickValue.Visible = true;
            RB_PickValue.Enabled = true;
            RB_PickValue.Checked = true;
        }

        private void RB_PhaseSameAsUpline_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            if (RB_PhaseSameAsUpline.Checked == true)
            {
                ListBox1.ClearSelected();
                ListBox1.Enabled = false;
                RB_PickValue.Checked = false;
            }
        }
        #endregion PhaseSameAsUpline Crossover

        #region PhaseSameAsDescription Crossover

        private void PhaseSameAsDescriptionLoadLayout()
        {
            ListBox1.Height = 225 + 149;
            ListBox1.Top = 174 + 56;
            ListBox1.Left = 31;
            GB_PhaseSameAsDescLayout.Visible = true;
            RB_PhaseSameAsDescription.Enabled = true;

            RB_PickValue.Visible = true;
            RB_PickValue.Enabled = true;
            RB_PickValue.Checked = true;
        }

        /// <summary>
        /// Two option groups are stacked at y=166 and y=222, so the list and its radio button start
        /// at 291, below the second group (222+56=278) plus a margin.
        /// </summary>
        private void PhaseOptionsLoadLayout()
        {
            ListBox1.Height = 308;
            ListBox1.Top = 291;
            ListBox1.Left = 31;
            RB_PickValue.Top = 291;
            RB_PickValue.Left = 10;

            GB_PhaseSameAsDescLayout.Visible = true;
            RB_PhaseSameAsDescription.Enabled = true;
            GB_PhaseSameAsUplineForDeviceLayout.Visible = true;
            RB_PhaseSameAsUplineForDevice.Enabled = true;

            RB_PickValue.Visible = true;
            RB_PickValue.Enabled = true;
            RB_PickValue.Checked = true;
        }

        /// <summary>
        /// The two phase options sit in separate group boxes, so each one clears the other
        /// explicitly.
        /// </summary>
        private void RB_PhaseSameAsDescription_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            if (RB_PhaseSameAsDescription.Checked == true)
            {
                ListBox1.ClearSelected();
                ListBox1.Enabled = false;
                RB_PickValue.Checked = false;
                RB_PhaseSameAsUplineForDevice.Checked = false;
            }
        }

        private void RB_PhaseSameAsUplineForDevice_CheckedChanged(object sender, EventArgs e)
        {
            if (RB_PhaseSameAsUplineForDevice.Checked == true)
            {
                ListBox1.ClearSelected();
                ListBox1.Enabled = false;
                RB_PickValue.Checked = false;
                RB_PhaseSameAsDescription.Checked = false;
            }
        }
        #endregion PhaseSameAsDescription Crossover

        #region ButtonActions

        /// <summary>
        /// Builds the result string handed back to the calling form and closes the dialog. A list
        /// selection takes priority over every radio button. Layer mode writes LayerName, field
        /// mode writes FieldName, and the radio-button branches write fixed marker strings. The
        /// caller's cancel flag is cleared and IsChecked is set only when a value was produced.
        /// </summary>
        private void BtnSelect_Click(object sender, System.EventArgs e)
        {
            //This is called when the Select button is hit
            try
            {

                if (!(ListBox1.SelectedItem == null))
                {
                    if (this.mIsLayer)
                    {
                        // Layer plus coded value is returned as "Layer, Field, Code". Only the
                        // text before " (" in the value combo is kept, so "2 (Underground)" yields
                        // "2". The combo items are built in that "code (name)" format by
                        // FillCodedValueList and by the subtype loop.
                        if (Chk_Domain.Checked && CB_DomainName.Text != "" && CB_DomainValue.Text != "")
                        {
                            string[] typeStringArray = Microsoft.VisualBasic.Strings.Split(CB_DomainValue.Text, " (", -1, Microsoft.VisualBasic.CompareMethod.Text);
                            mycallerMapSetupHelp.LayerName = ListBox1.SelectedItem.ToString() + ", " + CB_DomainName.Text + ", " + typeStringArray[0];
                        }

                        else if (Chk_Domain.Checked && (CB_DomainName.Text == "" || CB_DomainValue.Text == ""))
                        {
                            IncorrectEntries();
                            return;
                        }
                        else
                        {
                            mycallerMapSetupHelp.LayerName = ListBox1.SelectedItem.ToString();
                        }


                    }

                    string temp1 = "";
                    string temp2 = "";
                    string temp3 = "";
                    string temp4 = "";
                    string temp5 = "";
                    string temp6 = "";
                    string temp7 = "";
                    string temp8 = "";

                    // In field mode only the first checked category in this if/else chain is used.
                    // Since the dialog shows one category group per load, normally only one can be
                    // checked.
                    if (this.mIsLayer == false)
                    {
                        if (Chk_SectionType.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_SectionTypeOH.Text);
                            temp3 = ConcatTypes(this.Txt_SectionTypeUG.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "")
                            {
                                temp4 = temp1;
                            }
                            else
                            {
                                // The field name and the keyword lists are joined with "; ", and
                                // the lists keep their inner commas. For example, field "SECTYPE"
                                // with OH "OH,O" and UG "UG" gives "SECTYPE; OH,O; UG". If every
                                // list is empty, only the field name is returned, without
                                // separators.
                                temp4 = temp1 + "; " + temp2 + "; " + temp3;
                            }
                            mycallerMapSetupHelp.FieldName = temp4;
                        }
                        else if (Chk_LCPField.Checked == true && !(CB_LCPField.Text == ""))
                        {
                            mycallerMapSetupHelp.FieldName = ListBox1.SelectedItem.ToString() + "; " + CB_LCPField.Text;
                        }
                        else if (Chk_LCPField.Checked == true && CB_LCPField.Text == "")
                        {
                            mycallerMapSetupHelp.FieldName = ListBox1.SelectedItem.ToString();
                        }
                        else if (Chk_TrueFalse.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_TrueFalse_True.Text);
                            temp3 = ConcatTypes(this.Txt_TrueFalse_False.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "")
                            {
                                temp4 = temp1;
                            }
                            else
                            {
                                temp4 = temp1 + "; " + temp2 + "; " + temp3;
                            }
                            mycallerMapSetupHelp.FieldName = temp4;
                        }
                        else if (Chk_ConType.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_ConType_Residential.Text);
                            temp3 = ConcatTypes(this.Txt_ConType_SmallCommercial.Text);
                            temp4 = ConcatTypes(this.Txt_ConType_LargeCommercial.Text);
                            temp5 = ConcatTypes(this.Txt_ConType_LargePower.Text);
                            temp6 = ConcatTypes(this.Txt_ConType_MotorLoad.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "" && temp5 == "" && temp6 == "")
                            {
                                temp7 = temp1;
                            }
                            else
                            {
                                // Five positional slots in this order: Residential, Small
                                // Commercial, Large Commercial, Large Power, Motor Load. Empty
                                // slots are kept as "" so the positions stay fixed, e.g. "CTYPE;
                                // R; ; C; ; ".
                                temp7 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4 + "; " + temp5 + "; " + temp6;
                            }
                            mycallerMapSetupHelp.FieldName = temp7;
                        }
                        else if (Chk_WyeDelta.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_WyeDeltaWye.Text);
                            temp3 = ConcatTypes(this.Txt_WyeDeltaDelta.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "")
                            {
                                temp4 = temp1;
                            }
                            else
                            {
                                temp4 = temp1 + "; " + temp2 + "; " + temp3;
                            }
                            mycallerMapSetupHelp.FieldName = temp4;
                        }
                        else if (Chk_RegCode.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_RegCodeRegulated.Text);
                            temp3 = ConcatTypes(this.Txt_RegCodeUnregulated.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "")
                            {
                                temp4 = temp1;
                            }
                            else
                            {
                                temp4 = temp1 + "; " + temp2 + "; " + temp3;
                            }
                            mycallerMapSetupHelp.FieldName = temp4;
                        }
                        else if (Chk_LoadLocation.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_LoadLocationUniform.Text);
                            temp3 = ConcatTypes(this.Txt_LoadLocationLoadEnd.Text);
                            temp4 = ConcatTypes(this.Txt_LoadLocationSourceEnd.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "")
                            {
                                temp5 = temp1;
                            }
                            else
                            {
                                temp5 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4;
                            }
                            mycallerMapSetupHelp.FieldName = temp5;
                        }
                        else if (Chk_LoadInterrupt.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_LoadInterruptGeneral.Text);
                            temp3 = ConcatTypes(this.Txt_LoadInterruptInterruptible.Text);
                            temp4 = ConcatTypes(this.Txt_LoadInterruptNonInterruptible.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "")
                            {
                                temp5 = temp1;
                            }
                            else
                            {
                                temp5 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4;
                            }
                            mycallerMapSetupHelp.FieldName = temp5;
                        }
                        else if (Chk_Reg1ph3ph.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_Reg1ph3ph1ph.Text);
                            temp3 = ConcatTypes(this.Txt_Reg1ph3ph3ph.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "")
                            {
                                temp4 = temp1;
                            }
                            else
                            {
                                temp4 = temp1 + "; " + temp2 + "; " + temp3;
                            }
                            mycallerMapSetupHelp.FieldName = temp4;
                        }
                        else if (Chk_RegControl.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_RegControlIndependent.Text);
                            temp3 = ConcatTypes(this.Txt_RegControlAPhase.Text);
                            temp4 = ConcatTypes(this.Txt_RegControlBPhase.Text);
                            temp5 = ConcatTypes(this.Txt_RegControlCPhase.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "" && temp5 == "")
                            {
                                temp6 = temp1;
                            }
                            else
                            {
                                // Four positional slots in this order: Independent, A phase, B
                                // phase, C phase. Empty slots keep their place.
                                temp6 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4 + "; " + temp5;
                            }
                            mycallerMapSetupHelp.FieldName = temp6;
                        }
                        else if (Chk_CapSwitchType.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_CapSwitchTypeManual.Text);
                            temp3 = ConcatTypes(this.Txt_CapSwitchTypeVoltage.Text);
                            temp4 = ConcatTypes(this.Txt_CapSwitchTypeCurrent.Text);
                            temp5 = ConcatTypes(this.Txt_CapSwitchTypeReactiveAmps.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "" && temp5 == "")
                            {
                                temp6 = temp1;
                            }
                            else
                            {
                                // Four slots in this order: Manual, Voltage, Current, Reactive
                                // Amps.
                                temp6 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4 + "; " + temp5;
                            }
                            mycallerMapSetupHelp.FieldName = temp6;
                        }
                        else if (Chk_CapSwitchStatus.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_CapSwitchStatusDisconnected.Text);
                            temp3 = ConcatTypes(this.Txt_CapSwitchStatusOn.Text);
                            temp4 = ConcatTypes(this.Txt_CapSwitchStatusOff.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "")
                            {
                                temp5 = temp1;
                            }
                            else
                            {
                                temp5 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4;
                            }
                            mycallerMapSetupHelp.FieldName = temp5;
                        }
                        else if (Chk_CapConnection.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_CapConnectionShuntWye.Text);
                            temp3 = ConcatTypes(this.Txt_CapConnectionShuntDelta.Text);
                            temp4 = ConcatTypes(this.Txt_CapConnectionShuntSameAsParent.Text);
                            temp5 = ConcatTypes(this.Txt_CapConnectionSeries.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "" && temp5 == "")
                            {
                                temp6 = temp1;
                            }
                            else
                            {
                                // Four slots in this order: Shunt Wye, Shunt Delta, Shunt Same As
                                // Parent, Series.
                                temp6 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4 + "; " + temp5;
                            }
                            mycallerMapSetupHelp.FieldName = temp6;
                        }
                        else if (Chk_SwStatus.Checked == true)
                        {
                            temp2 = ConcatTypes(this.Txt_SwStatusOpen.Text);
                            temp3 = ConcatTypes(this.Txt_SwStatusClosed.Text);
                            temp4 = ConcatTypes(this.Txt_SwStatusLooped.Text);
                            temp1 = ListBox1.SelectedItem.ToString();
                            if (temp2 == "" && temp3 == "" && temp4 == "")
                            {
                                temp5 = temp1;
                            }
                            else
                            {
                                temp5 = temp1 + "; " + temp2 + "; " + temp3 + "; " + temp4;
                            }
                            mycallerMapSetupHelp.FieldName = temp5;
                        }
                        else
                        {
                            mycallerMapSetupHelp.FieldName = ListBox1.SelectedItem.ToString();
                        }
                    }
                }
                else if (RB_SameAs.Checked == true)
                {
                    mycallerMapSetupHelp.FieldName = "*** Conductor Description, Ph-A ***";
                }
                else if (RB_PhaseSameAsConsumer.Checked == true)
                {
                    mycallerMapSetupHelp.FieldName = "*** Con Section Phase Configuration ***";
                }
                else if (RB_PhaseSameAsDescription.Checked == true)
                {
                    mycallerMapSetupHelp.FieldName = "***  Phase Based On Descriptions ***";
                }
                else if (RB_PhaseSameAsUpline.Checked == true)
                {
                    mycallerMapSetupHelp.FieldName = "*** Upline Section Phase Configuration ***";
                }
                else if (RB_PhaseSameAsUplineForDevice.Checked == true)
                {
                    // Both upline options return the same marker, so the caller cannot tell which
                    // of the two was chosen.
                    mycallerMapSetupHelp.FieldName = "*** Upline Section Phase Configuration ***";
                }    
                else
                {
                    // Nothing is selected and no option is chosen, so the caller is marked
                    // cancelled and the dialog stays open for another try.
                    mycallerMapSetupHelp.cancel = true;
                    NoSelection();
                    return;
                }

                mycallerMapSetupHelp.cancel = false;
                mycallerMapSetupHelp.IsChecked = true;
                this.Close();
            }

            catch (Exception)
            {
                System.Windows.Forms.MessageBox.Show("BtnSelect_Click - Error");
            }
        }

        /// <summary>
        /// Sets the caller's cancel flag before closing. Closing with the window frame skips this
        /// handler, so the flag keeps whatever value the caller had.
        /// </summary>
        private void BtnCancel_Click(System.Object sender, System.EventArgs e)
        {
            mycallerMapSetupHelp.cancel = true;
            this.Close();
        }

        #endregion ButtonActions

        #region ErrorMessages

        private void IncorrectLayerName()
        {
            Interaction.MsgBox("The Layer was not found.  Field options will be missing.", MsgBoxStyle.OkOnly, "Incorrect Layer Name");
        }

        private void NoFeatureLayersFound()
        {
            Interaction.MsgBox("No Feature Layers were found.  Layer options will be missing.", MsgBoxStyle.OkOnly, "No Feature Layers");
        }

        private void NoCodedDomain()
        {
            Interaction.MsgBox("The chosen Layer/Field combination does not contain a coded value.", MsgBoxStyle.OkOnly, "No Coded Value");
        }

        private void IncorrectEntries()
        {
            Interaction.MsgBox("Entries were incorrectly filled in.", MsgBoxStyle.OkOnly, "Incorrect Entries");
        }

        private void NoSelection()
        {
            Interaction.MsgBox("No item is selected in the list box.", MsgBoxStyle.OkOnly, "Nothing Selected");
        }
        private void NoFieldSelected()
        {
            Interaction.MsgBox("No Field is selected in the combo box.", MsgBoxStyle.OkOnly, "Nothing Selected");
        }

        #endregion ErrorMessages

        #region Properties
        /// <summary>
        /// The calling form receives the result through its LayerName, FieldName, cancel and
        /// IsChecked members. It must be set before Select or Cancel is pressed, or those handlers
        /// fail on null.
        /// </summary>
        public frm_GIS_EA_Conversion mycallerMapSetupHelp
        {
            get { return m_mycallerMapSetupHelp; }
            set { m_mycallerMapSetupHelp = value; }
        }

        public string LayerName
        {
            get { return mLayerName; }
            set { mLayerName = value; }
        }
        public string FieldDescription
        {
            get { return mFieldDescription; }
            set { mFieldDescription = value; }
        }

        public bool IsLayer
        {
            get { return mIsLayer; }
            set { mIsLayer = value; }
        }

        public bool IsSameAsCond
        {
            get { return mSameAsCond; }
            set { mSameAsCond = value; }
        }

        public bool PhaseSameAsConsumer
        {
            get { return mPhaseSameAsConsumer; }
            set { mPhaseSameAsConsumer = value; }
        }

        public bool SectionTypeLayout
        {
            get { return mSectionTypeLayout; }
            set { mSectionTypeLayout = value; }
        }

        public bool TrueFalseLayout
        {
            get { return mTrueFalseLayout; }
            set { mTrueFalseLayout = value; }
        }

        public bool WyeDeltaLayout
        {
            get { return mWyeDeltaLayout; }
            set { mWyeDeltaLayout = value; }
        }

        public bool RegCodeLayout
        {
            get { return mRegCodeLayout; }
            set { mRegCodeLayout = value; }
        }

        public bool ConTypeLayout
        {
            get { return mConTypeLayout; }
            set { this.mConTypeLayout = value; }
        }

        public bool LoadLocationLayout
        {
            get { return mLoadLocationLayout; }
            set { mLoadLocationLayout = value; }
        }

        public bool LoadInterruptLayout
        {
            get { return mLoadInterruptLayout; }
            set { mLoadInterruptLayout = value; }
        }

        public bool Reg1ph3phLayout
        {
            get { return mReg1ph3phLayout; }
            set { mReg1ph3phLayout = value; }
        }
        public bool RegControlLayout
        {
            get { return mRegControlLayout; }
            set { this.mRegControlLayout = value; }
        }

        public bool CapSwitchTypeLayout
        {
            get { return mCapSwitchTypeLayout; }
            set { mCapSwitchTypeLayout = value; }
        }

        public bool CapSwitchStatusLayout
        {
            get { return this.mCapSwitchStatusLayout; }
            set { this.mCapSwitchStatusLayout = value; }
        }

        public bool CapConnectionLayout
        {
            get { return mCapConnectionLayout; }
            set { this.mCapConnectionLayout = value; }
        }

        public bool SwStatusLayout
        {
            get { return mSwStatusLayout; }
            set { mSwStatusLayout = value; }
        }

        public bool PhaseSameAsDescriptionLayout
        {
            get { return mPhaseSameAsDescription; }
            set { mPhaseSameAsDescription = value; }
        }

        public bool PhaseSameAsUplineLayout
        {
            get { return mPhaseSameAsUpline; }
            set { mPhaseSameAsUpline = value; }
        }

        public bool LCPFieldLayout
        {
            get { return mLCPField; }
            set { mLCPField = value; }
        }

        public bool PhaseOptionsLayout
        {
            get { return mPhaseOptions; }
            set { mPhaseOptions = value; }
        }
        #endregion Properties
    }
}
