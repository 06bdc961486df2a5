/*
 * Drives the Create SLD form end to end against a map of five consumers. OpenAndFill loads the map
 * into the globals, fills the field page, clicks Next and fills the load-group page. Each test
 * then exports, saves a setup or imports one. File dialogs and message boxes are answered through
 * Ui.Answering, which returns the box texts, so a test can require none or exactly one. Output
 * goes to fresh random temp names, so a File.Exists check after a refused export shows that
 * nothing was written.
 */
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace SYBELIA.Tests
{
    public class CreateSLDTests
    {
        // Section S1: A 100, B 200 (RES), AB 300 (COM), C 50 inactive; section S2: one ABC consumer, 900 (COM).
        private const string MapXml = @"<map name='SLD'>
  <layer name='Consumers' shape='point'>
    <field name='SECTION' type='string'/><field name='PHASE' type='string'/><field name='KWH' type='double'/>
    <field name='GRP' type='string'/><field name='ACTIVE' type='string'/><field name='METER' type='string'/>
    <field name='KWHTEXT' type='string'/>
    <feature oid='1' x='0' y='0' SECTION='S1' PHASE='A' KWH='100' GRP='RES' ACTIVE='Y' METER='M1' KWHTEXT='100'/>
    <feature oid='2' x='1' y='0' SECTION='S1' PHASE='B' KWH='200' GRP='RES' ACTIVE='Y' METER='M2'/>
    <feature oid='3' x='2' y='0' SECTION='S1' PHASE='AB' KWH='300' GRP='COM' ACTIVE='Y' METER='M3'/>
    <feature oid='4' x='3' y='0' SECTION='S1' PHASE='C' KWH='50' GRP='RES' ACTIVE='N' METER='M4'/>
    <feature oid='5' x='4' y='0' SECTION='S2' PHASE='ABC' KWH='900' GRP='COM' ACTIVE='Y' METER='M5'/>
  </layer>
</map>";

        // Opens the form as the wizard's Create SLD button does and fills both pages as a user would.
        private static Frm_CreateSLD OpenAndFill(string kWhField)
        {
            Ui.OpenMap(MapXml);
            var frm = new Frm_CreateSLD();
            frm.Show();
            frm.CB_MapLayer.SelectedIndex = frm.CB_MapLayer.Items.IndexOf("Consumers");
            frm.CB_SectionName.Text = "SECTION";
            frm.CB_GroupCode.Text = "GRP";
            frm.CB_Phase.Text = "PHASE";
            frm.CB_kWh.Text = kWhField;
            frm.CB_MeterNum.Text = "METER";
            frm.CB_ConActive.Text = "ACTIVE";
            // With the custom box ticked, ACTIVE is read against these literal Y and N values, so
            // consumer 4 (N) must drop out of the export.
            frm.Chk_ConActiveCustom.Checked = true;
            frm.Txt_ConActiveCustomYes.Text = "Y";
            frm.Txt_ConActiveCustomNo.Text = "N";
            // Next moves to the load-group page; the group controls below are filled only after
            // it.
            frm.Btn_Next.PerformClick();
            // Index 2 reads back as "2" groups in the setup test; each group's rule is matched
            // against the GRP value, RES for group 1 and COM for group 2.
            frm.CB_LoadGroupCount.SelectedIndex = 2;
            frm.Txt_LoadGroup1.Text = "Residential";
            frm.Txt_LoadGroup1Rule.Text = "RES";
            frm.Txt_LoadGroup2.Text = "Commercial";
            frm.Txt_LoadGroup2Rule.Text = "COM";
            // Index 1 reads back as "Load Group 1" once imported.
            frm.CB_LoadGroupDefaultRule.SelectedIndex = 1;
            return frm;
        }

        [Fact]
        public void Export_writes_per_phase_sums_per_section_and_load_group_without_inactive_consumers()
        {
            string sld = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".sld");
            using (Frm_CreateSLD frm = OpenAndFill("KWH"))
            {
                // The kW combo also offers the KWH field, though this fill leaves kW blank, which
                // the setup test reads back as "".
                Assert.Contains("KWH", frm.CB_kW.Items.Cast<object>().Select(frm.CB_kW.GetItemText));
                // An empty result means the export showed no message box; the file dialog is
                // answered with the temp path.
                Assert.Empty(Ui.Answering(() => frm.Btn_ExportSLD.PerformClick(), file: sld));
            }
            string[] lines = File.ReadAllLines(sld);
            // There is one row per section and load group that has active consumers. S1
            // Residential sums A 100 and B 200, and C stays 0 because consumer 4 is inactive. S1
            // Commercial splits AB 300 into 150 + 150, with a 0.5 consumer share per phase. S2
            // splits ABC 900 into 300 each, and its one consumer into 0.3333333 per phase. The
            // header carries the group count 2 and both group names.
            Assert.Equal(new[] {
                "MILSOFT SLD WM ASCII,  LOAD, 001,2,Residential,Commercial,,",
                "S1,1,100,200,0,0,0,0,0,0,0,1,1,0,0,0,0,0,0,0,,1",
                "S1,2,150,150,0,0,0,0,0,0,0,0.5,0.5,0,0,0,0,0,0,0,M3,1",
                "S2,2,300,300,300,0,0,0,0,0,0,0.3333333,0.3333333,0.3333333,0,0,0,0,0,0,M5,1" }, lines);
        }

        [Fact]
        public void Setup_saved_and_imported_in_a_new_form_restores_the_choices()
        {
            string setup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".xml");
            using (Frm_CreateSLD frm = OpenAndFill("KWH"))
            {
                Assert.Empty(Ui.Answering(() => frm.Btn_SaveSetupAs.PerformClick(), file: setup));
            }
            using (var frm = new Frm_CreateSLD())
            {
                frm.Show();
                Assert.Empty(Ui.Answering(() => frm.Btn_ImportSetup.PerformClick(), file: setup));
                // Importing also puts the path it read into the setup-file box.
                Assert.Equal(setup, frm.Txt_SetupFile.Text);
                Assert.Equal("Consumers", frm.CB_MapLayer.Text);
                // kW was never set, so it comes back empty, while the other six combos return
                // their field names.
                Assert.Equal(new[] { "SECTION", "GRP", "PHASE", "KWH", "", "METER", "ACTIVE" },
                    new[] { frm.CB_SectionName, frm.CB_GroupCode, frm.CB_Phase, frm.CB_kWh, frm.CB_kW, frm.CB_MeterNum, frm.CB_ConActive }.Select(c => c.Text));
                Assert.True(frm.CB_kWh.Enabled);
                Assert.True(frm.Chk_ConActiveCustom.Checked);
                Assert.Equal("Y", frm.Txt_ConActiveCustomYes.Text);
                Assert.Equal("2", frm.CB_LoadGroupCount.Text);
                Assert.Equal("Commercial", frm.Txt_LoadGroup2.Text);
                Assert.Equal("COM", frm.Txt_LoadGroup2Rule.Text);
                Assert.Equal("Load Group 1", frm.CB_LoadGroupDefaultRule.Text);
            }
        }

        [Fact]
        public void Export_with_a_text_kWh_field_or_without_its_layer_in_the_map_gives_the_message_and_writes_no_file()
        {
            string sld = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".sld");
            using (Frm_CreateSLD frm = OpenAndFill("KWHTEXT"))
            {
                // A string-typed kWh field stops the export with exactly one box, which ends with
                // the field name and a carriage return.
                string shown = Assert.Single(Ui.Answering(() => frm.Btn_ExportSLD.PerformClick(), file: sld));
                Assert.StartsWith("The following map fields contain non-numeric data types", shown);
                Assert.EndsWith("KWHTEXT\r", shown);
            }
            // The refused export must leave no partial file behind.
            Assert.False(File.Exists(sld));

            // Another map, without the chosen layer, is opened before the export.
            using (Frm_CreateSLD frm = OpenAndFill("KWH"))
            {
                // Ui.OpenMap puts this new map in the globals, so the export looks up Consumers in
                // a map that has no layers.
                Ui.OpenMap("<map name='Other'/>");
                Assert.Equal(new[] { "Cannot find layer." }, Ui.Answering(() => frm.Btn_ExportSLD.PerformClick(), file: sld));
            }
            Assert.False(File.Exists(sld));
        }
    }
}
