/*
 * Exercises the network editing tools and the setup-help dialog on one small map, whose geometry
 * gives each tool exactly one thing to act on. OpenMap loads the map with editing on or off. The
 * tools are driven through their step buttons via Ui.ChooseSubstations and Ui.Tick. Results are
 * checked by saving the map with MapFile.Save and reading back coordinates, selections or flags.
 * Private wizard handlers are called by reflection where no public control triggers them.
 */
using System;
using System.Linq;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using System.Xml.Linq;
using ESRI.ArcGIS.StandIn;
using Xunit;

namespace SYBELIA.Tests
{
    public class ToolsTests
    {
        // Substations S1, S2 are the sources. From S1: P1 then P2, which is digitized against the flow, then P3 with
        // consumer C1 inside it (C1 reached by its drop D1). From S2: P4. P5 touches nothing.
        private const string MapXml = @"<map name='Tools' editing='{0}'>
  <domain name='KindDomain' type='string'><code value='OH' name='Overhead'/><code value='UG' name='Underground'/></domain>
  <layer name='Substations' shape='point' network='junction' source='true'>
    <field name='SUBID' type='string'/>
    <feature oid='1' x='0' y='0' SUBID='S1'/>
    <feature oid='2' x='0' y='-10' SUBID='S2'/>
  </layer>
  <layer name='Consumers' shape='point' network='junction'>
    <field name='NAME' type='string'/>
    <feature oid='1' x='30' y='0' NAME='C1'/>
  </layer>
  <layer name='Primary' shape='polyline' network='edge'>
    <field name='KIND' type='string' domain='KindDomain'/>
    <feature oid='1' coords='0,0 10,0' KIND='OH'/>
    <feature oid='2' coords='20,0 10,0' KIND='OH'/>
    <feature oid='3' coords='20,0 40,0' KIND='UG'/>
    <feature oid='4' coords='0,-10 10,-10' KIND='OH'/>
    <feature oid='5' coords='50,50 60,50' KIND='OH'/>
  </layer>
  <layer name='Drops' shape='polyline' network='edge'>
    <feature oid='1' coords='20,0 25,5 30,0'/>
  </layer>
</map>";

        /// <summary>
        /// Fills the {0} placeholder with the editing flag; the XML holds no other braces, so
        /// string.Format leaves the rest as written.
        /// </summary>
        private static ESRI.ArcGIS.Framework.Application OpenMap(bool editing = true)
        {
            return Ui.OpenMap(string.Format(MapXml, editing ? "true" : "false"));
        }

        // The map as the host's Save map writes it (features with their coordinates, the state).
        private static XElement Saved(ESRI.ArcGIS.Framework.Application app)
        {
            // Each call writes a new temp file and parses it back, so assertions see the features,
            // selections and flags as the host would persist them.
            string file = Path.GetTempFileName();
            MapFile.Save(app, file);
            return XDocument.Load(file).Root;
        }

        private static string[] Coords(XElement map, string layer)
        {
            // Single throws when the layer name is absent or repeated; features keep their saved
            // order, so a split-off feature shows up after the originals.
            return map.Descendants("layer").Single(l => (string)l.Attribute("name") == layer).Elements("feature")
                .Select(f => f.Attribute("oid").Value + ": " + f.Attribute("coords").Value).ToArray();
        }

        private static void Invoke(object target, string method, params object[] args)
        {
            // Calls a non-public instance handler by name with the given sender and args, as the
            // control's event would; GetMethod by name alone throws when the name is overloaded.
            target.GetType().GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(target, args);
        }

        [Fact]
        public void Version_shows_its_text()
        {
            using (var frm = new Frm_Version())
            {
                frm.Show();
                Assert.Contains("Version", frm.RichTextBox1.Text);
            }
        }

        [Fact]
        public void Setup_help_lists_a_domains_codes_and_the_fields_and_writes_the_picks_into_the_grid_rows()
        {
            OpenMap();
            using (var wizard = new frm_GIS_EA_Conversion())
            {
                wizard.Show();
                string sup = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".sup");
                // Starts a new map setup and answers its file dialog with a temp .sup path; the
                // clicks below then work on rows 0 and 1 of the setup grid.
                Ui.Answering(() => Invoke(wizard, "BtnMapSetupNew_Click", wizard, EventArgs.Empty), file: sup);
                string[] codes = null, fields = null;

                // Layer row: the layer, then its field KIND and a coded value of KIND's domain.
                Ui.WithDialog<frm_SetupHelp>(() => Invoke(wizard, "DataGridSub_CellClick", wizard, new DataGridViewCellEventArgs(3, 0)), help =>
                {
                    help.ListBox1.SelectedItem = "Primary";
                    help.Chk_Domain.Checked = true;
                    help.CB_DomainName.SelectedItem = "KIND";
                    // The codes are read before one is picked; each item shows the code with its
                    // domain name in brackets.
                    codes = help.CB_DomainValue.Items.Cast<string>().ToArray();
                    help.CB_DomainValue.SelectedIndex = 1;
                    help.BtnSelect.PerformClick();
                });
                Assert.Equal(new[] { "OH (Overhead)", "UG (Underground)" }, codes);
                // The layer row's value joins layer, field and code with a comma and a space.
                Assert.Equal("Primary, KIND, UG", wizard.DataViewSub[0]["Value"]);

                // Field row: the fields of the row's layer.
                Ui.WithDialog<frm_SetupHelp>(() => Invoke(wizard, "DataGridSub_CellClick", wizard, new DataGridViewCellEventArgs(3, 1)), help =>
                {
                    fields = help.ListBox1.Items.Cast<string>().ToArray();
                    help.ListBox1.SelectedItem = "KIND";
                    help.BtnSelect.PerformClick();
                });
                // OBJECTID and SHAPE are listed ahead of Primary's declared KIND field.
                Assert.Equal(new[] { "OBJECTID", "SHAPE", "KIND" }, fields);
                Assert.Equal("KIND", wizard.DataViewSub[1]["Value"]);
            }
        }

        [Fact]
        public void With_editing_off_Flip_and_Split_say_so()
        {
            OpenMap(editing: false);
            var flip = new frm_FlipLines();
            var split = new frm_SplitLines();
            // Any box shown while the two forms open is answered Yes.
            Ui.Answering(() => { flip.Show(); split.Show(); }, DialogResult.Yes);
            Ui.ChooseSubstations(flip, "Substations", "SUBID", "S1");
            // Both tools refuse only at their run button, after every step is done, and each shows
            // the same single message.
            Assert.Equal(new[] { "You must be in editing mode to run this tool." }, Ui.Answering(() => flip.BtnFlipLines.PerformClick()));
            Ui.ChooseSubstations(split, "Substations", "SUBID", "S1");
            Ui.Tick(split.TreeViewLine, "Primary");
            split.BtnNextTreeViewLine.PerformClick();
            Ui.Tick(split.TreeViewPoint, "Consumers");
            split.BtnNextTreeViewPoint.PerformClick();
            Assert.Equal(new[] { "You must be in editing mode to run this tool." }, Ui.Answering(() => split.BtnSplitLines.PerformClick()));
            flip.Dispose();
            split.Dispose();
        }

        [Fact]
        public void Flip_lines_reverses_the_line_against_the_flow_only_and_lists_it()
        {
            var app = OpenMap();
            using (var frm = new frm_FlipLines())
            {
                Ui.Answering(frm.Show, DialogResult.Yes);
                Ui.ChooseSubstations(frm, "Substations", "SUBID", "S1");
                // Tracing from S1 reaches P1, P2 and P3, and only P2 runs from 20,0 back toward
                // the source, so exactly one feature is flipped.
                string shown = Assert.Single(Ui.Answering(() => frm.BtnFlipLines.PerformClick()));
                Assert.StartsWith("1 features flipped.", shown);

                string csv = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".csv");
                // The button named button1 writes the flipped features as layer,oid lines to the
                // chosen CSV.
                Ui.Answering(() => Ui.Find<Button>(frm, "button1").PerformClick(), file: csv);
                Assert.Equal(new[] { "Primary,2" }, File.ReadAllLines(csv));
            }
            // P2's vertex order is reversed to 10,0 20,0, while P4 under the unchosen S2 and the
            // isolated P5 keep their coordinates.
            Assert.Equal(new[] { "1: 0,0 10,0", "2: 10,0 20,0", "3: 20,0 40,0", "4: 0,-10 10,-10", "5: 50,50 60,50" }, Coords(Saved(app), "Primary"));
        }

        [Fact]
        public void Split_lines_splits_the_line_at_the_consumer_on_it()
        {
            var app = OpenMap();
            using (var frm = new frm_SplitLines())
            {
                Ui.Answering(frm.Show, DialogResult.Yes);
                Ui.ChooseSubstations(frm, "Substations", "SUBID", "S1");
                Ui.Tick(frm.TreeViewLine, "ALL LINE LAYERS");
                frm.BtnNextTreeViewLine.PerformClick();
                Ui.Tick(frm.TreeViewPoint, "Consumers");
                frm.BtnNextTreeViewPoint.PerformClick();
                // Only P3 has a consumer strictly between its ends (C1 at 30,0 on 20,0 to 40,0),
                // so one line out of one is split.
                Assert.Equal(new[] { "1 out of 1 lines successfully split.", "Don't forget to save your edits!" },
                    Ui.Answering(() => frm.BtnSplitLines.PerformClick()));
            }
            XElement map = Saved(app);
            // Oid 3 keeps the part from 20,0 to C1 and oid 6 is added from C1 to 40,0; P2 stays
            // digitized against the flow because this tool does not flip.
            Assert.Equal(new[] { "1: 0,0 10,0", "2: 20,0 10,0", "3: 20,0 30,0", "4: 0,-10 10,-10", "5: 50,50 60,50", "6: 30,0 40,0" }, Coords(map, "Primary"));
            // The drop ends at C1 instead of passing through it, so it stays whole.
            Assert.Equal(new[] { "1: 20,0 25,5 30,0" }, Coords(map, "Drops"));
        }

        [Fact]
        public void Flow_check_selects_the_edge_cut_off_from_every_source()
        {
            var app = OpenMap();
            using (var frm = new frm_FlowCheck())
            {
                frm.Show();
                Ui.Tick(frm.TreeViewLine, "ALL LINE LAYERS");
                // The run reports only Done; its result is left as a map selection.
                Assert.Equal(new[] { "Done" }, Ui.Answering(() => frm.BtnFlowCheck.PerformClick()));
            }
            // P5 at 50,50 shares no vertex with any line reachable from S1 or S2, so it is the one
            // edge selected.
            Assert.Equal(new[] { "Primary: 5" }, Saved(app).Descendants("select").Select(s => s.Attribute("layer").Value + ": " + s.Attribute("oids").Value));

            // A checked layer removed from a map that ends with a group layer: the run tells that it failed part way.
            using (var frm = new frm_FlowCheck())
            {
                frm.Show();
                Ui.Tick(frm.TreeViewLine, "ALL LINE LAYERS");
                app.Map.TopLayers.Remove(app.Map.FindLayer("Drops"));
                app.Map.TopLayers.Add(new GroupLayer("Basemap"));
                // Only the start of the first box is checked; more boxes may follow it.
                Assert.StartsWith("Error: Flow Check", Ui.Answering(() => frm.BtnFlowCheck.PerformClick()).First());
            }
        }

        [Fact]
        public void Substation_flags_puts_one_flag_on_each_chosen_substation()
        {
            var app = OpenMap();
            using (var frm = new frm_SubFlags())
            {
                frm.Show();
                Ui.ChooseSubstations(frm, "Substations", "SUBID", "S1", "S2");
                // An empty result means no box was shown.
                Assert.Empty(Ui.Answering(() => frm.BtnSubFlags.PerformClick()));
            }
            XElement state = Saved(app).Element("state");
            // One junction flag is saved per chosen substation, identified by layer and oid.
            Assert.Equal(new[] { "junction Substations 1", "junction Substations 2" },
                state.Elements("flag").Select(f => f.Attribute("kind").Value + " " + f.Attribute("layer").Value + " " + f.Attribute("oid").Value));
            Assert.Empty(state.Elements("select"));
        }
    }
}
