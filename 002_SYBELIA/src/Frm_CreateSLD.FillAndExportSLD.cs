using System;

namespace SYBELIA
{
	public partial class Frm_CreateSLD : System.Windows.Forms.Form
	{
	    private float[] CompileMultipleSLDValues(System.Data.DataRow[] Array, int GroupNum)
		{

			float[] ReturnArray = new float[18];
			float A_kWh = 0;
			float B_kWh = 0;
			float C_kWh = 0;
			float A_kW = 0;
			float B_kW = 0;
			float C_kW = 0;
			float A_kVA = 0;
			float B_kVA = 0;
			float C_kVA = 0;
			float A_Con = 0;
			float B_Con = 0;
			float C_Con = 0;
			float A_kVAR = 0;
			float B_kVAR = 0;
			float C_kVAR = 0;
			float A_hP = 0;
			float B_hP = 0;
			float C_hP = 0;
			try {
				for (int i = 0, loopTo = Array.GetUpperBound(0); i <= loopTo; i++) {
					if (Convert.ToInt32(Array[i]["GroupNum"]) == GroupNum) {
						switch (Convert.ToInt32(Array[i]["Phase"])) {
							case 1:
								// A 
								A_kWh += Convert.ToSingle(Array[i]["kWh"]);
								A_kW += Convert.ToSingle(Array[i]["kW"]);
								A_kVA += Convert.ToSingle(Array[i]["kVA"]);
								A_Con += Convert.ToSingle(Array[i]["ConCount"]);
								A_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
								A_hP += Convert.ToSingle(Array[i]["hP"]);
								break;
							case 2:
								// B
								B_kWh += Convert.ToSingle(Array[i]["kWh"]);
								B_kW += Convert.ToSingle(Array[i]["kW"]);
								B_kVA += Convert.ToSingle(Array[i]["kVA"]);
								B_Con += Convert.ToSingle(Array[i]["ConCount"]);
								B_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
								B_hP += Convert.ToSingle(Array[i]["hP"]);
								break;
							case 3:
								// C
								C_kWh += Convert.ToSingle(Array[i]["kWh"]);
								C_kW += Convert.ToSingle(Array[i]["kW"]);
								C_kVA += Convert.ToSingle(Array[i]["kVA"]);
								C_Con += Convert.ToSingle(Array[i]["ConCount"]);
								C_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
								C_hP += Convert.ToSingle(Array[i]["hP"]);
								break;
							case 4:
								// AB
								A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								A_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								B_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								A_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								B_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								break;
							case 5:
								// AC
								A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								A_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								C_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								A_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								C_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								break;
							case 6:
								//' CB
								B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
								B_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								C_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
								B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
								B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
								B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
								B_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								C_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
								break;
							case 7:
								// ABC 
								A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
								B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
								C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
								A_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
								B_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
								C_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
								A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
								B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
								C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
								A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
								B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
								C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
								A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
								B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
								C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
								A_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
								B_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
								C_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
								break;
						}
					}
				}

				ReturnArray[0] = A_kWh;
				ReturnArray[1] = B_kWh;
				ReturnArray[2] = C_kWh;
				ReturnArray[3] = A_kW;
				ReturnArray[4] = B_kW;
				ReturnArray[5] = C_kW;
				ReturnArray[6] = A_kVA;
				ReturnArray[7] = B_kVA;
				ReturnArray[8] = C_kVA;
				ReturnArray[9] = A_Con;
				ReturnArray[10] = B_Con;
				ReturnArray[11] = C_Con;
				ReturnArray[12] = A_kVAR;
				ReturnArray[13] = B_kVAR;
				ReturnArray[14] = C_kVAR;
				ReturnArray[15] = A_hP;
				ReturnArray[16] = B_hP;
				ReturnArray[17] = C_hP;
			}
			catch (Exception ex) {
				System.Windows.Forms.MessageBox.Show("Error: CompileMultipleSLDValues " + ex.Message);
			}
            return ReturnArray;

		}

	    private float[] CompileSingleSLDValues(System.Data.DataRow[] Array)
		{
			float[] ReturnArray = new float[18];
			float A_kWh = 0;
			float B_kWh = 0;
			float C_kWh = 0;
			float A_kW = 0;
			float B_kW = 0;
			float C_kW = 0;
			float A_kVA = 0;
			float B_kVA = 0;
			float C_kVA = 0;
			float A_Con = 0;
			float B_Con = 0;
			float C_Con = 0;
			float A_kVAR = 0;
			float B_kVAR = 0;
			float C_kVAR = 0;
			float A_hP = 0;
			float B_hP = 0;
			float C_hP = 0;
			try {
				int i = 0;
				switch (Convert.ToInt32(Array[i]["Phase"])) {
					case 1:
						// A 
						A_kWh += Convert.ToSingle(Array[i]["kWh"]);
						A_kW += Convert.ToSingle(Array[i]["kW"]);
						A_kVA += Convert.ToSingle(Array[i]["kVA"]);
						A_Con += Convert.ToSingle(Array[i]["ConCount"]);
						A_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
						A_hP += Convert.ToSingle(Array[i]["hP"]);
						break;
					case 2:
						// B
						B_kWh += Convert.ToSingle(Array[i]["kWh"]);
						B_kW += Convert.ToSingle(Array[i]["kW"]);
						B_kVA += Convert.ToSingle(Array[i]["kVA"]);
						B_Con += Convert.ToSingle(Array[i]["ConCount"]);
						B_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
						B_hP += Convert.ToSingle(Array[i]["hP"]);
						break;
					case 3:
						// C
						C_kWh += Convert.ToSingle(Array[i]["kWh"]);
						C_kW += Convert.ToSingle(Array[i]["kW"]);
						C_kVA += Convert.ToSingle(Array[i]["kVA"]);
						C_Con += Convert.ToSingle(Array[i]["ConCount"]);
						C_kVAR += Convert.ToSingle(Array[i]["kVAR"]);
						C_hP += Convert.ToSingle(Array[i]["hP"]);
						break;
					case 4:
						// AB
						A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						A_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						B_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						A_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						B_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						break;
					case 5:
						// AC
						A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						A_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						C_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						A_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						C_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						break;
					case 6:
						// CB
						B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 2;
						B_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						C_kW += Convert.ToSingle(Array[i]["kW"]) / 2;
						B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 2;
						B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 2;
						B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 2;
						B_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						C_hP += Convert.ToSingle(Array[i]["hP"]) / 2;
						break;
					case 7:
						// ABC
						A_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
						B_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
						C_kWh += Convert.ToSingle(Array[i]["kWh"]) / 3;
						A_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
						B_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
						C_kW += Convert.ToSingle(Array[i]["kW"]) / 3;
						A_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
						B_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
						C_kVA += Convert.ToSingle(Array[i]["kVA"]) / 3;
						A_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
						B_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
						C_Con += Convert.ToSingle(Array[i]["ConCount"]) / 3;
						A_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
						B_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
						C_kVAR += Convert.ToSingle(Array[i]["kVAR"]) / 3;
						A_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
						B_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
						C_hP += Convert.ToSingle(Array[i]["hP"]) / 3;
						break;
				}

				ReturnArray[0] = A_kWh;
				ReturnArray[1] = B_kWh;
				ReturnArray[2] = C_kWh;
				ReturnArray[3] = A_kW;
				ReturnArray[4] = B_kW;
				ReturnArray[5] = C_kW;
				ReturnArray[6] = A_kVA;
				ReturnArray[7] = B_kVA;
				ReturnArray[8] = C_kVA;
				ReturnArray[9] = A_Con;
				ReturnArray[10] = B_Con;
				ReturnArray[11] = C_Con;
				ReturnArray[12] = A_kVAR;
				ReturnArray[13] = B_kVAR;
				ReturnArray[14] = C_kVAR;
				ReturnArray[15] = A_hP;
				ReturnArray[16] = B_hP;
				ReturnArray[17] = C_hP;
			}
			catch (Exception ex) {
				System.Windows.Forms.MessageBox.Show("Error: CompileSingleSLDValues " + ex.Message);
			}
            return ReturnArray;

		}

	    private void FillSLD(float[] ValueArray, string Section, int LoadGroup, string MeterNumber, int ConActive)
		{
			try {
				System.Data.DataRow DR = DataSetCreateSLDMain1.DT_SLD.NewRow();
				DR["Section"] = Section;
				DR["LdGrpNum"] = LoadGroup;
				DR["A_kWh"] = ValueArray[0];
				DR["B_kWh"] = ValueArray[1];
				DR["C_kWh"] = ValueArray[2];
				DR["A_kW"] = ValueArray[3];
				DR["B_kW"] = ValueArray[4];
				DR["C_kW"] = ValueArray[5];
				DR["A_kVA"] = ValueArray[6];
				DR["B_kVA"] = ValueArray[7];
				DR["C_kVA"] = ValueArray[8];
				DR["A_Con"] = ValueArray[9];
				DR["B_Con"] = ValueArray[10];
				DR["C_Con"] = ValueArray[11];
				DR["A_kVAR"] = ValueArray[12];
				DR["B_kVAR"] = ValueArray[13];
				DR["C_kVAR"] = ValueArray[14];
				DR["A_hP"] = ValueArray[15];
				DR["B_hP"] = ValueArray[16];
				DR["C_hP"] = ValueArray[17];
				DR["MeterNum"] = MeterNumber;
				DR["ConActive"] = ConActive;
				DataSetCreateSLDMain1.DT_SLD.Rows.Add(DR);
			}
			catch (Exception ex) {
				System.Windows.Forms.MessageBox.Show("Error: FillSLD " + ex.Message);
			}
		}

	    private void ExportSLD(string Path)
		{
			try {
                // CreateSLD SLD Format

                //<MILSOFT SLD WM ASCII Header>, LOAD, version 1.0, <Load Group Count>,<Base Load 1>,<Load Group 2 Name>,<Load Group 3 Name>,<Load Group 4 Name>
                //<Section>,<Ldgrpnum>,<A_kWh>,<B_kWh>,<C_kWh>,<A_kW>,<B_kW>,<C_kW>,<A_kVA>,<B_kVA>,<C_kVA>,<A_Con>,<B_Con>,<C_Con>,<A_kVAR>,<B_kVAR>,<C_kVAR>,<A_hP>,<B_hP>,<C_hP>,<MeterNum>,<ConActive>

                System.IO.StreamWriter newTextFile = System.IO.File.CreateText(Path);
				int cnt = DataSetCreateSLDMain1.DT_SLD.Columns.Count - 1;
				System.Data.DataTable Table = DataSetCreateSLDMain1.DT_SLD;

                string Header = "MILSOFT SLD WM ASCII," + "  LOAD, " + "001," + this.mGroupCount + "," + this.mLoadGroup1 + "," + this.mLoadGroup2 + "," + this.mLoadGroup3 + "," + this.mLoadGroup4;
				newTextFile.WriteLine(Header);
				foreach (System.Data.DataRow DR in Table.Rows) {
					var Temp = new System.Text.StringBuilder();
					for (int i = 0; i <= cnt; i++) {
						Temp.Append(DR[i].ToString() + ",");
					}
					Temp.Replace(",", "", Temp.Length - 1, 1);
					newTextFile.WriteLine(Temp.ToString());
				}
				newTextFile.Close();
			}
			catch (Exception ex) {
				System.Windows.Forms.MessageBox.Show("Error: ExportSLD " + ex.Message);
			}
		}

	    private void SaveSLDAs()
		{
			try {
				string FileLoc = NewFileLocSetup("{*.sld}|*.sld", "Save As SLD(.sld) File");
				if (!(FileLoc == "")) {
					ExportSLD(FileLoc);
				}

			}
			catch (Exception ex) {
				System.Windows.Forms.MessageBox.Show("Error: SaveSLDAs " + ex.Message);
			}
		}

        private string ExportSLDFileSetup(string Filter, string Title)
		{
			SaveFileDialog1.Reset();
			SaveFileDialog1.Filter = Filter;
			SaveFileDialog1.Title = Title;
			SaveFileDialog1.InitialDirectory = My.Settings.Default.EXPORTSLDPATH;
			System.Windows.Forms.DialogResult Result = SaveFileDialog1.ShowDialog();
			if (Result == System.Windows.Forms.DialogResult.OK) {
				My.Settings.Default.EXPORTSLDPATH = System.IO.Directory.GetCurrentDirectory();
				My.Settings.Default.Save();
				return SaveFileDialog1.FileName;
			}
			else {
				return "";
			}
		}
	}

}
