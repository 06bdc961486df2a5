/*
 * Builds the two-page form that collects the settings for the SLD export: the map layer, the field
 * for each consumer attribute, and up to four load groups with their rules. Picking a layer fills
 * the field-name table from that layer and enables the field controls, while mMapLayer and
 * mLayerFlag remember the last accepted layer so that a refused change can be put back. Settings
 * are saved to and loaded from an XML file through DataSetCreateSLD1, as one row each in
 * Tbl_MapFieldsSetup, Tbl_LoadGroupsSetup and Tbl_SetupFile, and both file dialogs start in the
 * folder kept in the CREATESLDPATH setting. Every full reset runs ResetMain, ResetMapFieldsSetup
 * and ResetLoadGroupsSetup in that order and then returns to page 1. Each time layers are listed,
 * the ArcMap document and focus map are read again into the shared mdl_GIS_EA_Globals fields.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;

namespace SYBELIA
{
    public partial class Frm_CreateSLD : System.Windows.Forms.Form
    {
        public Frm_CreateSLD()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Starts from an empty form on page 1. ResetMain also lists the map's feature layers, so
        /// the layer combo is filled before anything else can be chosen.
        /// </summary>
        private void Frm_CreateSLD_Load(object sender, EventArgs e)
        {
            ResetMain();
            ResetMapFieldsSetup();
            ResetLoadGroupsSetup();

            mCurrentPage = 1;
            PageControl();
        }

        /// <summary>
        /// Clears both data sets and the setup path, lists the feature layers again in CB_MapLayer,
        /// and forgets the remembered layer. An exception is shown in a message box and is not
        /// passed on, as in the other reset and setup methods here.
        /// </summary>
        private void ResetMain()
        {
            try
            {
                this.DataSetCreateSLD1.Clear();
                this.DataSetCreateSLDTemp1.Clear();

                this.Txt_SetupFile.Text = "";

                // This also refills Tbl_LayerNames, which ImportSetup searches to confirm that a
                // saved layer is still in the map.
                this.FillComboBoxWithLayers(this.CB_MapLayer);

                // This is cleared after the combo is refilled. Any later layer pick, even one with
                // the same name as before, then differs from mMapLayer and is handled by
                // CB_MapLayer_TextChanged.
                this.mMapLayer = "";
                this.mLayerFlag = false;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: ResetForm " + ex.Message);
            }
        }


        /// <summary>
        /// Blanks and disables every map-field control. They stay disabled until a layer is
        /// accepted and EnableMapFieldsSetup runs, so no field can be picked before the field-name
        /// list exists.
        /// </summary>
        private void ResetMapFieldsSetup()
        {
            try
            {
                this.CB_SectionName.Text = "";

                this.Chk_SectionNamePrefix.Checked = false;
                this.Txt_SectionNamePrefix.Text = "";

                this.CB_GroupCode.Text = "";
                this.CB_Phase.Text = "";
                this.CB_kWh.Text = "";
                this.CB_kW.Text = "";
                this.CB_kVA.Text = "";
                this.CB_ConCount.Text = "";
                this.CB_kVAR.Text = "";
                this.CB_hP.Text = "";
                this.CB_MeterNum.Text = "";
                this.CB_ConActive.Text = "";

                this.Chk_ConActiveCustom.Checked = false;
                this.Txt_ConActiveCustomYes.Text = "";
                this.Txt_ConActiveCustomNo.Text = "";

                this.CB_SectionName.Enabled = false;

                this.Chk_SectionNamePrefix.Enabled = false;
                this.Txt_SectionNamePrefix.Enabled = false;

                this.CB_GroupCode.Enabled = false;
                this.CB_Phase.Enabled = false;
                this.CB_kWh.Enabled = false;
                this.CB_kW.Enabled = false;
                this.CB_kVA.Enabled = false;
                this.CB_ConCount.Enabled = false;
                this.CB_kVAR.Enabled = false;
                this.CB_hP.Enabled = false;
                this.CB_MeterNum.Enabled = false;
                this.CB_ConActive.Enabled = false;

                this.Chk_ConActiveCustom.Enabled = false;
                this.Lbl_ConActiveCustomYes.Enabled = false;
                this.Txt_ConActiveCustomYes.Enabled = false;
                this.Lbl_ConActiveCustomNo.Enabled = false;
                this.Txt_ConActiveCustomNo.Enabled = false;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: ResetMapFieldsSetup " + ex.Message);
            }
        }


        /// <summary>
        /// Index 0 of CB_LoadGroupCount means no groups, and CB_LoadGroupCount_SelectedValueChanged
        /// disables every group box and the default rule combo for it.
        /// </summary>
        private void ResetLoadGroupsSetup()
        {
            try
            {
                this.CB_LoadGroupCount.SelectedIndex = 0;

                this.Txt_LoadGroup1.Text = "";
                this.Txt_LoadGroup2.Text = "";
                this.Txt_LoadGroup3.Text = "";
                this.Txt_LoadGroup4.Text = "";
                this.Txt_LoadGroup1Rule.Text = "";
                this.Txt_LoadGroup2Rule.Text = "";
                this.Txt_LoadGroup3Rule.Text = "";
                this.Txt_LoadGroup4Rule.Text = "";

                // FillPreSLD finds this combo's text with IndexOf and uses that position as the
                // group number for a consumer that matches no group rule. After a reset, item 0 is
                // therefore the default.
                this.CB_LoadGroupDefaultRule.SelectedIndex = 0;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: ResetLoadGroupsSetup " + ex.Message);
            }
        }


        /// <summary>
        /// Runs once a layer has been accepted. It enables the field combos and both check boxes
        /// but leaves the prefix and custom-active text boxes disabled, because their check boxes
        /// start unticked. The two custom-active labels are left as they were, so they follow
        /// Chk_ConActiveCustom_CheckedChanged.
        /// </summary>
        private void EnableMapFieldsSetup()
        {
            try
            {
                this.CB_SectionName.Enabled = true;

                this.Chk_SectionNamePrefix.Enabled = true;
                this.Chk_SectionNamePrefix.Checked = false;
                this.Txt_SectionNamePrefix.Enabled = false;

                this.CB_GroupCode.Enabled = true;
                this.CB_Phase.Enabled = true;
                this.CB_kWh.Enabled = true;
                this.CB_kW.Enabled = true;
                this.CB_kVA.Enabled = true;
                this.CB_ConCount.Enabled = true;
                this.CB_kVAR.Enabled = true;
                this.CB_hP.Enabled = true;
                this.CB_MeterNum.Enabled = true;
                this.CB_ConActive.Enabled = true;

                this.Chk_ConActiveCustom.Enabled = true;
                this.Chk_ConActiveCustom.Checked = false;
                this.Txt_ConActiveCustomYes.Enabled = false;
                this.Txt_ConActiveCustomNo.Enabled = false;

                // mMapLayer is emptied here. When the change comes through
                // CB_MapLayer_SelectedValueChanged, that handler copies the combo text into
                // mMapLayer after the text handler returns, and this records the accepted layer.
                this.mMapLayer = "";
                this.mLayerFlag = false;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: ResetMapFieldsSetup " + ex.Message);
            }
        }

        private void FillComboBoxWithLayers(ComboBox COMBO)
        {
            // Fill the combo box with the feature layer names of the map

            this.DataSetCreateSLDTemp1.Tbl_LayerNames.Clear();
            System.Data.DataRow dataRowLayerName;

            // Get map layer names and fill combo box
            string[] layerNames = GetLayerNames();
            COMBO.Items.Clear();
            COMBO.Text = "";
            if (!string.IsNullOrEmpty(layerNames[0]))
            {
                int I;
                int LNArrayCount = layerNames.GetUpperBound(0);
                COMBO.BeginUpdate();
                for (I = 0; I <= LNArrayCount - 1; I++)
                {
                    dataRowLayerName = this.DataSetCreateSLDTemp1.Tbl_LayerNames.NewRow();
                    dataRowLayerName["LayerNames"] = layerNames[I];

                    // Each name goes both to the combo and to Tbl_LayerNames, in map order, so the
                    // two lists stay in step.
                    COMBO.Items.Add(dataRowLayerName["LayerNames"].ToString());
                    this.DataSetCreateSLDTemp1.Tbl_LayerNames.Rows.Add(dataRowLayerName);
                }
                COMBO.EndUpdate();
            }
            else
            {
                NoFeatureLayersFound();
            }
        }

        /// <summary>
        /// Returns the names of the feature layers in the focus map, in map order, followed by one
        /// empty slot. On an exception it shows a message and returns a single empty slot.
        /// </summary>
        private string[] GetLayerNames()
        {
            // Get all layers in the map

            // Dimension variables
            string[] layerNames = null;
            ESRI.ArcGIS.Carto.ILayer layer;
            ESRI.ArcGIS.Carto.IFeatureLayer featureLayer;
            int LNCount;
            int I;

            try
            {
                // The document and focus map are read again into the shared globals on every call,
                // so the list follows the map now in focus. FillTblFieldNames and FillPreSLD do
                // the same before they walk the layers.
                mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;

                //Get all the layer names in the map
                LNCount = 0;

                for (I = 0; I <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; I++)
                {
                    layer = mdl_GIS_EA_Globals.g_pMap.get_Layer(I);
                    if (layer is ESRI.ArcGIS.Carto.IFeatureLayer)
                    {
                        // The array grows by one slot for each feature layer, and layers of any
                        // other kind are skipped.
                        Array.Resize(ref layerNames, LNCount + 1);
                        featureLayer = (ESRI.ArcGIS.Carto.IFeatureLayer)layer;
                        layerNames[LNCount] = featureLayer.Name;
                        LNCount = LNCount + 1;
                    }
                }
                // This final resize adds the empty slot that FillComboBoxWithLayers relies on.
                // With no feature layers, it turns the null array into one null slot.
                Array.Resize(ref layerNames, LNCount + 1);

                return layerNames;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Function GetLayerNames " + ex.Message);
            }
            //error return
            Array.Resize(ref layerNames, 1);
            // On the error path, any names already found are cut down to one slot and that slot is
            // blanked, which FillComboBoxWithLayers treats as no layers.
            layerNames[0] = "";

            return layerNames;
        }
        /// <summary>
        /// Returns true as soon as any of the eleven field combos has text. The layer combo and the
        /// prefix and custom-active texts are not checked. CB_MapLayer_TextChanged uses the result
        /// to decide whether to warn before changing the layer. An exception is shown and gives
        /// false.
        /// </summary>
        private bool CheckFieldData()
        {
            // Check that there is map field data 

            bool dataExist = false;

            try
            {
                if (this.CB_SectionName.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_GroupCode.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_Phase.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_kWh.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_kW.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_kVA.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_ConCount.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_kVAR.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_hP.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_MeterNum.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
                if (this.CB_ConActive.Text != "")
                {
                    dataExist = true;
                    return dataExist;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: CheckFieldData " + ex.Message);
            }

            return dataExist;
        }
        /// <summary>
        /// Rebuilds Tbl_FieldNames from the display table of every map layer with the given name,
        /// and each layer's list starts with one empty entry. That empty entry gives an empty field
        /// name, which FillPreSLD turns into index -1 and replaces with the default value shown
        /// beside the combo.
        /// </summary>
        private void FillTblFieldNames(string LAYER)
        {
            if (LAYER == "" || Information.IsDBNull(LAYER))
            {
                return;
            }

            System.Data.DataRow dataRowFieldName;
            ESRI.ArcGIS.Carto.IDisplayTable displayTable;
            ESRI.ArcGIS.Carto.ILayer layer;
            int I;
            ESRI.ArcGIS.Geodatabase.IField field;
            int fieldCount;
            int C;

            DataSetCreateSLDTemp1.Tbl_FieldNames.Clear();

            mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
            mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;

            // Fill Tbl_FieldNames
            for (I = 0; I <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; I++)
            {
                layer = mdl_GIS_EA_Globals.g_pMap.get_Layer(I);
                // Unlike FillPreSLD, this match is by name only and is not limited to feature
                // layers. There is no break, so a second layer with the same name adds its own
                // blank entry and fields.
                if (layer.Name == LAYER)
                {
                    displayTable = (ESRI.ArcGIS.Carto.IDisplayTable)layer;
                    // Field names are read from the layer's display table, not from its feature
                    // class.
                    fieldCount = displayTable.DisplayTable.Fields.FieldCount;

                    dataRowFieldName = this.DataSetCreateSLDTemp1.Tbl_FieldNames.NewRow();
                    dataRowFieldName["FieldNames"] = "";
                    this.DataSetCreateSLDTemp1.Tbl_FieldNames.Rows.Add(dataRowFieldName);

                    for (C = 0; C <= fieldCount - 1; C++)
                    {
                        field = displayTable.DisplayTable.Fields.get_Field(C);
                        dataRowFieldName = this.DataSetCreateSLDTemp1.Tbl_FieldNames.NewRow();
                        dataRowFieldName["FieldNames"] = field.Name;
                        this.DataSetCreateSLDTemp1.Tbl_FieldNames.Rows.Add(dataRowFieldName);
                    }
                }
            }
        }

        /// <summary>
        /// Shows the open dialog in the folder kept in CREATESLDPATH. On OK it stores the chosen
        /// file's folder back in that setting and returns the full path. On Cancel it returns an
        /// empty string, which callers test with IsNullOrEmpty.
        /// </summary>
        private string GetFileLocSetupPath(string Filter, string Title)
        {
            // Display the Open File dialog.

            this.OpenFileDialogSetupPath.Reset();
            this.OpenFileDialogSetupPath.Filter = Filter;
            this.OpenFileDialogSetupPath.Title = Title;
            this.OpenFileDialogSetupPath.InitialDirectory = My.Settings.Default.CREATESLDPATH;

            DialogResult userClickedOK = this.OpenFileDialogSetupPath.ShowDialog();
            if (userClickedOK == DialogResult.OK)
            {
                string fileOpenPath = this.OpenFileDialogSetupPath.FileName;
                int fileOpenSlash = fileOpenPath.LastIndexOfAny(new[] { '\\', '/' }); // Mono dialogs give '/' paths
                // The folder is the text before the last slash. For C:\Setups\a.xml the slash is
                // at index 9, so Left gives C:\Setups.
                string saveToPath = Strings.Left(fileOpenPath, fileOpenSlash);
                My.Settings.Default.CREATESLDPATH = saveToPath;
                My.Settings.Default.Save();

                return this.OpenFileDialogSetupPath.FileName;
            }
            else
            {
                return "";
            }
        }

        /// <summary>
        /// Loads a saved setup into the form. Nothing happens when the path is empty or the file is
        /// missing. An exception, for example from a file with no setup rows, ends in a message box
        /// and leaves the form as far as the import had got.
        /// </summary>
        private void ImportSetup()
        {
            try
            {
                if (Txt_SetupFile.Text != "" && File.Exists(Txt_SetupFile.Text))
                {
                    // The path is kept aside because ResetMain below blanks Txt_SetupFile; it is
                    // written back before the file is opened.
                    string xmlPath = Txt_SetupFile.Text;

                    // Reset Form
                    ResetMain();
                    ResetMapFieldsSetup();
                    ResetLoadGroupsSetup();

                    // Go to Page 1
                    mCurrentPage = 1;
                    PageControl();

                    // Get Xml data into datatable
                    Txt_SetupFile.Text = xmlPath;
                    System.Xml.XmlReaderSettings xmlSettings = new System.Xml.XmlReaderSettings();
                    // DTD processing is prohibited and no resolver is set while the file is read
                    // into DataSetCreateSLD1, which ResetMain has just emptied.
                    xmlSettings.DtdProcessing = System.Xml.DtdProcessing.Prohibit;
                    xmlSettings.XmlResolver = null;
                    using (System.Xml.XmlReader xmlReader = System.Xml.XmlReader.Create(Txt_SetupFile.Text, xmlSettings))
                    {
                        this.DataSetCreateSLD1.ReadXml(xmlReader);
                    }

                    // Map Fields Setup Info
                    System.Data.DataRow dataRowMapFieldsSetup = this.DataSetCreateSLD1.Tbl_MapFieldsSetup.Rows[0];

                    // Check to see if map layer is in the map
                    foreach (DataSetCreateSLDTemp.Tbl_LayerNamesRow dataRowLyrName in this.DataSetCreateSLDTemp1.Tbl_LayerNames)
                    {
                        if (dataRowLyrName["LayerNames"].ToString() == dataRowMapFieldsSetup["MapLayer"].ToString())
                        {
                            // When this raises the layer-change handlers, CheckFieldData finds the
                            // field combos blank after the reset. The field names are then filled
                            // and the field controls enabled without a prompt.
                            this.CB_MapLayer.Text = dataRowMapFieldsSetup["MapLayer"].ToString();
                            break;
                        }
                    }
                    if (this.CB_MapLayer.Text == "")
                    {
                        LayerNotFound();

                        // Reset Form
                        ResetMain();
                        ResetMapFieldsSetup();
                        ResetLoadGroupsSetup();

                        // Go to Page 1
                        mCurrentPage = 1;
                        PageControl();
                        return; // the reset dropped the setup rows read above
                    }

                    // Field values are applied after the layer is set because EnableMapFieldsSetup
                    // unticks both check boxes, and doing it earlier would undo the saved states
                    // below.
                    this.CB_SectionName.Text = dataRowMapFieldsSetup["SectionNameFld"].ToString();

                    // Convert.ToBoolean needs a stored true or false value. A missing value
                    // throws, and the catch ends the import.
                    this.Chk_SectionNamePrefix.Checked = Convert.ToBoolean(dataRowMapFieldsSetup["SectionNamePrefixChk"]);
                    this.Txt_SectionNamePrefix.Text = dataRowMapFieldsSetup["SectionNamePrefix"].ToString();

                    this.CB_GroupCode.Text = dataRowMapFieldsSetup["GroupCodeFld"].ToString();

                    this.CB_Phase.Text = dataRowMapFieldsSetup["PhaseFld"].ToString();
                    this.CB_kWh.Text = dataRowMapFieldsSetup["kWhFld"].ToString();
                    this.CB_kW.Text = dataRowMapFieldsSetup["kWFld"].ToString();
                    this.CB_kVA.Text = dataRowMapFieldsSetup["kVAFld"].ToString();

                    this.CB_ConCount.Text = dataRowMapFieldsSetup["ConCountFld"].ToString();

                    this.CB_kVAR.Text = dataRowMapFieldsSetup["kVARFld"].ToString();
                    this.CB_hP.Text = dataRowMapFieldsSetup["hPFld"].ToString();
                    this.CB_MeterNum.Text = dataRowMapFieldsSetup["MeterNumFld"].ToString();

                    this.CB_ConActive.Text = dataRowMapFieldsSetup["ConActiveFld"].ToString();

                    this.Chk_ConActiveCustom.Checked = Convert.ToBoolean(dataRowMapFieldsSetup["ConActiveCustomChk"]);
                    this.Txt_ConActiveCustomYes.Text = dataRowMapFieldsSetup["ConActiveCustomYes"].ToString();
                    this.Txt_ConActiveCustomNo.Text = dataRowMapFieldsSetup["ConActiveCustomNo"].ToString();

                    // Load Group Setup Info
                    System.Data.DataRow dataRow = this.DataSetCreateSLD1.Tbl_LoadGroupsSetup.Rows[0];

                    // The saved Count is used as an item index. SaveSetup stores the count combo's
                    // text as a number, so a saved 3 selects item 3, which
                    // CB_LoadGroupCount_SelectedValueChanged also reads as three groups.
                    this.CB_LoadGroupCount.SelectedIndex = Convert.ToInt32(dataRow["Count"]);

                    this.Txt_LoadGroup1.Text = dataRow["Group1"].ToString();
                    this.Txt_LoadGroup2.Text = dataRow["Group2"].ToString();
                    this.Txt_LoadGroup3.Text = dataRow["Group3"].ToString();
                    this.Txt_LoadGroup4.Text = dataRow["Group4"].ToString();

                    this.Txt_LoadGroup1Rule.Text = dataRow["Rule1"].ToString();
                    this.Txt_LoadGroup2Rule.Text = dataRow["Rule2"].ToString();
                    this.Txt_LoadGroup3Rule.Text = dataRow["Rule3"].ToString();
                    this.Txt_LoadGroup4Rule.Text = dataRow["Rule4"].ToString();

                    // The default rule is restored by its text, and FillPreSLD later turns that
                    // text back into a position with IndexOf.
                    this.CB_LoadGroupDefaultRule.Text = dataRow["RuleDefault"].ToString();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: ImportSetup " + ex.Message);
            }
        }

        /// <summary>
        /// Writes the form's settings to the file named in Txt_SetupFile, which callers set first.
        /// The column names must match the ones ImportSetup reads. An error before WriteXml, such
        /// as a count text that is not a number, leaves the file untouched and shows a message.
        /// </summary>
        private void SaveSetup(string SetupPath)
        {
            try
            {
                // Clearing first leaves only the rows added below, so rows from an earlier import
                // or save are not written again.
                this.DataSetCreateSLD1.Clear();

                System.Data.DataRow dataRowMapFieldsSetup = this.DataSetCreateSLD1.Tbl_MapFieldsSetup.NewRow();
                dataRowMapFieldsSetup["MapLayer"] = this.CB_MapLayer.Text;

                dataRowMapFieldsSetup["SectionNameFld"] = this.CB_SectionName.Text;

                dataRowMapFieldsSetup["SectionNamePrefixChk"] = this.Chk_SectionNamePrefix.Checked;
                dataRowMapFieldsSetup["SectionNamePrefix"] = this.Txt_SectionNamePrefix.Text;

                dataRowMapFieldsSetup["GroupCodeFld"] = this.CB_GroupCode.Text;

                dataRowMapFieldsSetup["PhaseFld"] = this.CB_Phase.Text;
                dataRowMapFieldsSetup["kWhFld"] = this.CB_kWh.Text;
                dataRowMapFieldsSetup["kWFld"] = this.CB_kW.Text;
                dataRowMapFieldsSetup["kVAFld"] = this.CB_kVA.Text;

                dataRowMapFieldsSetup["ConCountFld"] = this.CB_ConCount.Text;

                dataRowMapFieldsSetup["kVARFld"] = this.CB_kVAR.Text;
                dataRowMapFieldsSetup["hPFld"] = this.CB_hP.Text;
                dataRowMapFieldsSetup["MeterNumFld"] = this.CB_MeterNum.Text;

                dataRowMapFieldsSetup["ConActiveFld"] = this.CB_ConActive.Text;

                dataRowMapFieldsSetup["ConActiveCustomChk"] = this.Chk_ConActiveCustom.Checked;
                dataRowMapFieldsSetup["ConActiveCustomYes"] = this.Txt_ConActiveCustomYes.Text;
                dataRowMapFieldsSetup["ConActiveCustomNo"] = this.Txt_ConActiveCustomNo.Text;

                this.DataSetCreateSLD1.Tbl_MapFieldsSetup.Rows.Add(dataRowMapFieldsSetup);

                System.Data.DataRow dataRowLGS = this.DataSetCreateSLD1.Tbl_LoadGroupsSetup.NewRow();
                // The count is parsed from the combo text and stored as a number. ImportSetup
                // later uses it as the item index.
                dataRowLGS["Count"] = Convert.ToInt32(this.CB_LoadGroupCount.Text);
                dataRowLGS["Group1"] = this.Txt_LoadGroup1.Text;
                dataRowLGS["Group2"] = this.Txt_LoadGroup2.Text;
                dataRowLGS["Group3"] = this.Txt_LoadGroup3.Text;
                dataRowLGS["Group4"] = this.Txt_LoadGroup4.Text;

                dataRowLGS["Rule1"] = this.Txt_LoadGroup1Rule.Text;
                dataRowLGS["Rule2"] = this.Txt_LoadGroup2Rule.Text;
                dataRowLGS["Rule3"] = this.Txt_LoadGroup3Rule.Text;
                dataRowLGS["Rule4"] = this.Txt_LoadGroup4Rule.Text;

                dataRowLGS["RuleDefault"] = this.CB_LoadGroupDefaultRule.Text;

                this.DataSetCreateSLD1.Tbl_LoadGroupsSetup.Rows.Add(dataRowLGS);

                System.Data.DataRow dataRowSetupFile = this.DataSetCreateSLD1.Tbl_SetupFile.NewRow();
                dataRowSetupFile["Path"] = this.Txt_SetupFile.Text;

                this.DataSetCreateSLD1.Tbl_SetupFile.Rows.Add(dataRowSetupFile);

                this.DataSetCreateSLD1.AcceptChanges();
                // WriteXml creates the file or replaces it at that path.
                this.DataSetCreateSLD1.WriteXml(this.Txt_SetupFile.Text);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: SaveSetup " + ex.Message);
            }
        }

        /// <summary>
        /// Asks for a file name and saves there. On Cancel nothing is saved and Txt_SetupFile keeps
        /// its old text. The path is put in Txt_SetupFile before SaveSetup because that is where
        /// SaveSetup writes.
        /// </summary>
        private void SaveSetupAs()
        {
            try
            {
                string setupPath = NewFileLocSetup("{*.xml}|*.xml", "Save As Setup .xml File");
                if (!string.IsNullOrEmpty(setupPath))
                {
                    this.Txt_SetupFile.Text = setupPath;
                    SaveSetup(setupPath);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: SaveSetupAs " + ex.Message);
            }
        }

        /// <summary>
        /// Works like GetFileLocSetupPath but with the save dialog. Both share CREATESLDPATH, so
        /// each dialog opens in the folder last used by either one.
        /// </summary>
        private string NewFileLocSetup(string Filter, string Title)
        {
            // Display the Save File dialog.

            this.SaveFileDialog1.Reset();
            this.SaveFileDialog1.Filter = Filter;
            this.SaveFileDialog1.Title = Title;
            this.SaveFileDialog1.InitialDirectory = My.Settings.Default.CREATESLDPATH;

            DialogResult userClickedOK = this.SaveFileDialog1.ShowDialog();
            if (userClickedOK == DialogResult.OK)
            {
                string fileOpenPath = this.SaveFileDialog1.FileName;
                int fileOpenSlash = fileOpenPath.LastIndexOfAny(new[] { '\\', '/' }); // Mono dialogs give '/' paths
                string saveToPath = Strings.Left(fileOpenPath, fileOpenSlash);
                My.Settings.Default.CREATESLDPATH = saveToPath;
                My.Settings.Default.Save();

                return this.SaveFileDialog1.FileName;
            }
            else
            {
                return "";
            }
        }

        /// <summary>
        /// Deletes the setup file named in Txt_SetupFile after a Yes/No prompt and then resets the
        /// form to page 1. An empty path, a missing file or a No answer leaves everything as it
        /// was.
        /// </summary>
        private void DeleteSetupFile()
        {
            try
            {
                MsgBoxResult yesNo;
                if (Txt_SetupFile.Text != "")
                {
                    if (File.Exists(Txt_SetupFile.Text))
                    {
                        yesNo = Interaction.MsgBox("Are you sure you want to DELETE the setup file: " + '\r' + Txt_SetupFile.Text, MsgBoxStyle.YesNo, "Delete Setup File");
                        if (yesNo == MsgBoxResult.Yes)
                        {
                            // The data set is cleared before the file is deleted, so no settings
                            // read from that file stay loaded.
                            this.DataSetCreateSLD1.Clear();
                            File.Delete(Txt_SetupFile.Text);

                            // Reset Form
                            ResetMain();
                            ResetMapFieldsSetup();
                            ResetLoadGroupsSetup();

                            // Go to Page 1
                            mCurrentPage = 1;
                            PageControl();
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: DeleteSetupFile " + ex.Message);
            }
        }

        /// <summary>
        /// Runs the same full reset as on load, without touching any file.
        /// </summary>
        private void Btn_ResetSetup_Click(object sender, EventArgs e)
        {
            // Reset Form
            ResetMain();
            ResetMapFieldsSetup();
            ResetLoadGroupsSetup();

            // Go to Page 1
            mCurrentPage = 1;
            PageControl();
        }

        /// <summary>
        /// Acts only when the layer text differs from the last accepted layer in mMapLayer and no
        /// refusal is pending. If field data is present the user is asked first, and a No sets
        /// mLayerFlag so that CB_MapLayer_SelectedValueChanged puts the old layer name back. With
        /// no field data, the new layer's fields are loaded at once.
        /// </summary>
        private void CB_MapLayer_TextChanged(object sender, EventArgs e)
        {
            MsgBoxResult YesNo;

            if (this.mMapLayer != this.CB_MapLayer.Text && mLayerFlag == false)
            {
                if (CheckFieldData() == true)
                {
                    YesNo = Interaction.MsgBox("Warning: Changing the Map Layer will ERASE the Map Field Data." + '\r' + '\r' + "Would you like to continue with changing the Map Layer", MsgBoxStyle.YesNo, "Warning");
                    if (YesNo == MsgBoxResult.Yes)
                    {
                        // First Clear Field Names Table
                        this.DataSetCreateSLDTemp1.Tbl_FieldNames.Clear();
                        // Tbl_FieldNames is rebuilt for the new layer before the field controls
                        // are enabled.
                        FillTblFieldNames(this.CB_MapLayer.Text);
                        EnableMapFieldsSetup();
                    }
                    else
                    {
                        this.mLayerFlag = true;
                    }
                }
                else
                {
                    FillTblFieldNames(this.CB_MapLayer.Text);
                    EnableMapFieldsSetup();
                }
            }
        }

        /// <summary>
        /// After the text handler runs, a refused change (mLayerFlag set) puts the previous layer
        /// name back. mLayerFlag stays true while that name is assigned, so a TextChanged raised by
        /// the assignment is ignored, and the flag is cleared only afterwards. Whatever text is
        /// then left in the combo becomes the accepted layer in mMapLayer.
        /// </summary>
        private void CB_MapLayer_SelectedValueChanged(object sender, EventArgs e)
        {
            if (this.CB_MapLayer.Text != "") CB_MapLayer_TextChanged(sender, e); // Mono raises no TextChanged for a DropDownList
            if (this.mLayerFlag == true)
            {
                this.CB_MapLayer.Text = mMapLayer;
            }
            this.mLayerFlag = false;
            this.mMapLayer = this.CB_MapLayer.Text;
        }

        /// <summary>
        /// The prefix box accepts input only while its check box is ticked. EnableMapFieldsSetup
        /// starts the box unticked and disabled.
        /// </summary>
        private void Chk_SectionNamePrefix_CheckedChanged(object sender, EventArgs e)
        {
            if (this.Chk_SectionNamePrefix.Checked)
            {
                this.Txt_SectionNamePrefix.Enabled = true;
            }
            else
            {
                this.Txt_SectionNamePrefix.Enabled = false;
            }
        }


        /// <summary>
        /// The Yes and No boxes are enabled and disabled together with their labels. The comma
        /// lists typed into them follow the rules shown by Btn_ConActiveHelp_Click.
        /// </summary>
        private void Chk_ConActiveCustom_CheckedChanged(object sender, EventArgs e)
        {
            if (this.Chk_ConActiveCustom.Checked)
            {
                this.Lbl_ConActiveCustomYes.Enabled = true;
                this.Txt_ConActiveCustomYes.Enabled = true;
                this.Lbl_ConActiveCustomNo.Enabled = true;
                this.Txt_ConActiveCustomNo.Enabled = true;
            }
            else
            {
                this.Lbl_ConActiveCustomYes.Enabled = false;
                this.Txt_ConActiveCustomYes.Enabled = false;
                this.Lbl_ConActiveCustomNo.Enabled = false;
                this.Txt_ConActiveCustomNo.Enabled = false;
            }
        }


        /// <summary>
        /// The selected index is the number of load groups. Groups 1 to n get their name and rule
        /// boxes enabled and the rest are disabled, and the default rule combo is enabled for any
        /// count from 1 to 4. An index outside 0 to 4 changes nothing.
        /// </summary>
        private void CB_LoadGroupCount_SelectedValueChanged(object sender, EventArgs e)
        {
            // Disable/Enable Load Groups
            switch (this.CB_LoadGroupCount.SelectedIndex)
            {

                case 0:
                    {
                        // 0
                        this.Txt_LoadGroup1.Enabled = false;
                        this.Txt_LoadGroup2.Enabled = false;
                        this.Txt_LoadGroup3.Enabled = false;
                        this.Txt_LoadGroup4.Enabled = false;

                        this.Txt_LoadGroup1Rule.Enabled = false;
                        this.Txt_LoadGroup2Rule.Enabled = false;
                        this.Txt_LoadGroup3Rule.Enabled = false;
                        this.Txt_LoadGroup4Rule.Enabled = false;

                        this.CB_LoadGroupDefaultRule.Enabled = false;

                        break;
                    }

                case 1:
                    {
                        // 1
                        this.Txt_LoadGroup1.Enabled = true;
                        this.Txt_LoadGroup2.Enabled = false;
                        this.Txt_LoadGroup3.Enabled = false;
                        this.Txt_LoadGroup4.Enabled = false;

                        this.Txt_LoadGroup1Rule.Enabled = true;
                        this.Txt_LoadGroup2Rule.Enabled = false;
                        this.Txt_LoadGroup3Rule.Enabled = false;
                        this.Txt_LoadGroup4Rule.Enabled = false;

                        this.CB_LoadGroupDefaultRule.Enabled = true;

                        break;
                    }

                case 2:
                    {
                        // 2
                        this.Txt_LoadGroup1.Enabled = true;
                        this.Txt_LoadGroup2.Enabled = true;
                        this.Txt_LoadGroup3.Enabled = false;
                        this.Txt_LoadGroup4.Enabled = false;

                        this.Txt_LoadGroup1Rule.Enabled = true;
                        this.Txt_LoadGroup2Rule.Enabled = true;
                        this.Txt_LoadGroup3Rule.Enabled = false;
                        this.Txt_LoadGroup4Rule.Enabled = false;

                        this.CB_LoadGroupDefaultRule.Enabled = true;
                        break;
                    }

                case 3:
                    {
                        // 3
                        this.Txt_LoadGroup1.Enabled = true;
                        this.Txt_LoadGroup2.Enabled = true;
                        this.Txt_LoadGroup3.Enabled = true;
                        this.Txt_LoadGroup4.Enabled = false;

                        this.Txt_LoadGroup1Rule.Enabled = true;
                        this.Txt_LoadGroup2Rule.Enabled = true;
                        this.Txt_LoadGroup3Rule.Enabled = true;
                        this.Txt_LoadGroup4Rule.Enabled = false;

                        this.CB_LoadGroupDefaultRule.Enabled = true;
                        break;
                    }

                case 4:
                    {
                        // 4
                        this.Txt_LoadGroup1.Enabled = true;
                        this.Txt_LoadGroup2.Enabled = true;
                        this.Txt_LoadGroup3.Enabled = true;
                        this.Txt_LoadGroup4.Enabled = true;

                        this.Txt_LoadGroup1Rule.Enabled = true;
                        this.Txt_LoadGroup2Rule.Enabled = true;
                        this.Txt_LoadGroup3Rule.Enabled = true;
                        this.Txt_LoadGroup4Rule.Enabled = true;

                        this.CB_LoadGroupDefaultRule.Enabled = true;
                        break;
                    }

            }
        }

        private void Btn_DeleteSetup_Click(object sender, EventArgs e)
        {
            DeleteSetupFile();
        }

        private void Btn_SaveSetupAs_Click(object sender, EventArgs e)
        {
            SaveSetupAs();
        }

        /// <summary>
        /// Saves in place only when the named file already exists. An empty path or a missing file
        /// goes through Save As, so a location is chosen in the dialog.
        /// </summary>
        private void Btn_SaveSetup_Click(object sender, EventArgs e)
        {
            if (this.Txt_SetupFile.Text == "" || File.Exists(this.Txt_SetupFile.Text) != true)
            {
                // Specified file does not exist
                SaveSetupAs();
            }
            else
            {
                SaveSetup(this.Txt_SetupFile.Text);
            }
        }


        /// <summary>
        /// The chosen path is put in Txt_SetupFile before ImportSetup runs, because ImportSetup
        /// reads it from there. Cancel leaves the form untouched.
        /// </summary>
        private void Btn_ImportSetup_Click(object sender, EventArgs e)
        {
            try
            {
                string setupPath = GetFileLocSetupPath("{*.xml}|*.xml|All files {*.*}|*.*", "Setup");
                if (!string.IsNullOrEmpty(setupPath))
                {
                    this.Txt_SetupFile.Text = setupPath;
                    ImportSetup();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: SetupImportButton_Click " + ex.Message);
            }
        }

        /// <summary>
        /// Shows the map-fields group on page 1 and the load-groups group on page 2, with Next
        /// enabled only on page 1 and Back only on page 2. Any other mCurrentPage value leaves the
        /// display as it is.
        /// </summary>
        private void PageControl()
        {
            if (mCurrentPage == 1)
            {
                GB_LoadGroups.Visible = false;
                GB_MapFields.Visible = true;

                this.Btn_Next.Enabled = true;
                this.Btn_Back.Enabled = false;
            }
            else if (mCurrentPage == 2)
            {
                GB_MapFields.Visible = false;
                GB_LoadGroups.Visible = true;

                this.Btn_Next.Enabled = false;
                this.Btn_Back.Enabled = true;
            }
        }

        /// <summary>
        /// Back and Next only move between the two pages, and each does nothing on the page where
        /// it is disabled.
        /// </summary>
        private void Btn_Back_Click(object sender, EventArgs e)
        {
            if (mCurrentPage == 2)
            {
                mCurrentPage = 1;
                PageControl();
            }
        }

        private void Btn_Next_Click(object sender, EventArgs e)
        {
            if (mCurrentPage == 1)
            {
                mCurrentPage = 2;
                PageControl();
            }
        }

        /// <summary>
        /// Export starts CreateSLD directly. Nothing in this handler checks the settings first.
        /// </summary>
        private void Btn_ExportSLD_Click(object sender, EventArgs e)
        {
            CreateSLD();
        }

        /// <summary>
        /// The rules described here match ValueInList: entries are split on commas and trimmed,
        /// ::&gt;0 matches a number above zero or non-empty text, and ::&lt;=0 matches zero or less
        /// or empty text. Plain entries are compared as numbers when the value is numeric, and
        /// otherwise as text ignoring case. In FillPreSLD, a value found in both lists counts as
        /// Yes because the Yes list is tested first, and a value found in neither keeps the
        /// TextBox9 default.
        /// </summary>
        private void Btn_ConActiveHelp_Click(object sender, EventArgs e)
        {
            string msgCA = 
                "If the above check box is checked then you must have value(s) in both boxes below." + '\r' +
                "Multiple values must be separated by a comma.  You may also use two special codes ::>0 or ::<=0." + '\r' +
                "If ::>0 is used it means that values greater than zero (if number type) and values that are not" + '\r' +
                "empty (if text type) apply. If ::<=0 is used it means that values less than or equal to zero" + '\r' +
                "(if number type) and values that are empty (if text type) apply. All Yes values will equate to 1" + '\r' +
                "and all No values will equate to 0.";
            Interaction.MsgBox(msgCA, MsgBoxStyle.OkOnly, "Consumer Active Values Help");
        }
    }
}
