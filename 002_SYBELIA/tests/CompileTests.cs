/*
 * Drives the conversion wizard's compile and reconcile pages against a small in-memory map and
 * checks the model tables they fill. OpenCompilePage loads the map and adds a setup row for every
 * constant in the global constant arrays. It then moves to step 3 and calls the private
 * LoadWriteSTDFile, and only after that do the tests tick substations and equipment categories.
 * Buttons are clicked through Ui.Answering, which returns the messages shown and supplies file
 * names to dialogs. Results are read back from tbl_STD keyed by section name, and the reconcile
 * test builds the wizard twice with one .rec file shared between the runs.
 */
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace SYBELIA.Tests
{
    // The wizard's compile page (trace each checked substation, fill the model tables) and the reconcile page's .rec file.
    public class CompileTests
    {
        // S1 -L1 (a vertex at -90.095,30.002)- F1 -L2- C1.   S2 -L3- C2 -L5-, then L6 digitized against the flow.
        // L4 touches nothing.
        private const string MapXml = @"<map name='Compile'>
  <layer name='Subs' shape='point' network='junction' source='true'>
    <field name='ID' type='string'/>
    <feature oid='1' x='-90.10' y='30.00' ID='S1'/>
    <feature oid='2' x='-90.10' y='29.90' ID='S2'/>
  </layer>
  <layer name='Lines' shape='polyline' network='edge'>
    <field name='ID' type='string'/><field name='PHASE' type='string'/>
    <feature oid='1' coords='-90.10,30.00 -90.095,30.002 -90.09,30.00' ID='L1' PHASE='ABC'/>
    <feature oid='2' coords='-90.09,30.00 -90.08,30.00' ID='L2' PHASE='A'/>
    <feature oid='3' coords='-90.10,29.90 -90.09,29.90' ID='L3' PHASE='BC'/>
    <feature oid='4' coords='-89.00,29.00 -88.99,29.00' ID='L4' PHASE='A'/>
    <feature oid='5' coords='-90.09,29.90 -90.08,29.90' ID='L5' PHASE='B'/>
    <feature oid='6' coords='-90.07,29.90 -90.08,29.90' ID='L6' PHASE='B'/>
  </layer>
  <layer name='Fuses' shape='point' network='junction'>
    <field name='ID' type='string'/><field name='PHASE' type='string'/>
    <feature oid='1' x='-90.09' y='30.00' ID='F1' PHASE='A'/>
  </layer>
  <layer name='Consumers' shape='point' network='junction'>
    <field name='ID' type='string'/><field name='PHASE' type='string'/>
    <feature oid='1' x='-90.08' y='30.00' ID='C1' PHASE='A'/>
    <feature oid='2' x='-90.09' y='29.90' ID='C2' PHASE='B'/>
  </layer>
  <layer name='Switches' shape='point' network='junction'>
    <field name='ID' type='string'/><field name='STATUS' type='string'/>
    <feature oid='1' x='-90.07' y='29.90' ID='W1' STATUS='OPEN'/>
  </layer>
</map>";

        // The setup a user gives this map: layer names, and fields (true) or values (false).
        private static readonly Dictionary<string, (string Value, bool IsField)> Setup = new Dictionary<string, (string, bool)>
        {
            // The tests expect each section ID to carry a type prefix (Sub, PC1, F, Rcl, Con, Sw),
            // so the Fuses layer can feed both reclosers and fuses without clashing keys. Sw
            // Status holds the field name, then its open and closed values, separated by
            // semicolons.
            ["Sub Layer Name"] = ("Subs", false), ["Sub Section ID"] = ("ID", true), ["Sub Number"] = ("ID", true),
            ["PC1 Layer Name"] = ("Lines", false), ["PC1 Section ID"] = ("ID", true), ["PC1 Section Type"] = ("0", false), ["PC1 Phase Config"] = ("PHASE", true),
            ["Rcl Layer Name"] = ("Fuses", false), ["Rcl Section ID"] = ("ID", true), ["Rcl Phase Config"] = (mdl_GIS_EA_Globals.cPhaseSameAsDescription, true),
            ["F Layer Name"] = ("Fuses", false), ["F Section ID"] = ("ID", true), ["F Phase Config"] = ("PHASE", true),
            ["Con Layer Name"] = ("Consumers", false), ["Con Section ID"] = ("ID", true), ["Con Phase Config"] = ("PHASE", true),
            ["Sw Layer Name"] = ("Switches", false), ["Sw Section ID"] = ("ID", true), ["Sw Status"] = ("STATUS;OPEN;CLOSED", true),
        };

        // The wizard on the compile page with the setup applied, 4 decimal places, nothing ticked.
        private static frm_GIS_EA_Conversion OpenCompilePage()
        {
            Ui.OpenMap(MapXml);
            var w = new frm_GIS_EA_Conversion();
            w.Show();
            // Every constant of every array gets a row. A constant missing from Setup leaves v at
            // its default, so its row gets an empty value and IsField false.
            foreach (string[] constants in new[] { mdl_GIS_EA_Globals.g_SubArray, mdl_GIS_EA_Globals.g_PC1Array, mdl_GIS_EA_Globals.g_PC2Array,
                mdl_GIS_EA_Globals.g_SC1Array, mdl_GIS_EA_Globals.g_SC2Array, mdl_GIS_EA_Globals.g_LdrArray, mdl_GIS_EA_Globals.g_RclArray,
                mdl_GIS_EA_Globals.g_FuseArray, mdl_GIS_EA_Globals.g_SecArray, mdl_GIS_EA_Globals.g_OCDArray, mdl_GIS_EA_Globals.g_RegArray,
                mdl_GIS_EA_Globals.g_CapArray, mdl_GIS_EA_Globals.g_XfmrArray, mdl_GIS_EA_Globals.g_SwitchArray, mdl_GIS_EA_Globals.g_ConArray })
                foreach (string c in constants)
                    w.DataSetSetup1.DataTableSetup.Rows.Add("Compile", c, Setup.TryGetValue(c, out var v) ? v.Value : "", v.IsField);
            // Step 3 is the compile page, and setting the index directly skips the earlier steps.
            w.WizardControl1.CurrentStepIndex = 3;
            // LoadWriteSTDFile is private, so it is called by reflection, after the setup rows
            // exist.
            typeof(frm_GIS_EA_Conversion).GetMethod("LoadWriteSTDFile", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(w, null);
            w.CB_XYTolerance.SelectedIndex = 3;
            // Nothing is ticked until a test calls Tick.
            foreach (TreeNode n in w.TreeViewSelectEquip.Nodes[0].Nodes) n.Checked = false;
            return w;
        }

        /// <summary>
        /// Sets every top-level child, not just the named ones: nodes whose text is absent get
        /// unchecked, so each call replaces the previous selection rather than adding to it.
        /// </summary>
        private static void Tick(TreeView tree, params string[] texts)
        {
            foreach (TreeNode n in tree.Nodes[0].Nodes) n.Checked = texts.Contains(n.Text);
        }

        /// <summary>
        /// Keys rows by A1, and ToDictionary throws on a repeated section name, so a duplicate row
        /// also fails the test.
        /// </summary>
        private static Dictionary<string, DataRow> Rows(frm_GIS_EA_Conversion w) =>
            w.DataSetSTDfile1.tbl_STD.Rows.Cast<DataRow>().ToDictionary(r => (string)r["A1"]);

        [Fact]
        public void Compile_gives_each_traced_element_its_parent_phase_and_coordinates()
        {
            using (var w = OpenCompilePage())
            {
                Tick(w.TreeViewSubs, "S1");
                // With a substation ticked but no equipment category, the click shows exactly this
                // one message.
                Assert.Equal(new[] { "No Equipment was Checked!  Check 'Substations' and other Conductor/Equipment and try again." },
                    Ui.Answering(() => w.WriteSTDButton.PerformClick()));
                Tick(w.TreeViewSelectEquip, "Substations", "Primary Conductors (1)", "Fuses", "Consumers");
                // Asks for consumer-to-conductor links, checked in tbl_ConToPC below.
                w.Chk_ConToPC.Checked = true;
                Assert.Empty(Ui.Answering(() => w.WriteSTDButton.PerformClick()));

                var rows = Rows(w);
                // Only S1's network is traced: L3, L5 and L6 hang off S2, and L4 touches nothing.
                Assert.Equal(new[] { "ConC1", "FF1", "PC1L1", "PC1L2", "SubS1" }, rows.Keys.OrderBy(k => k));
                // Parents follow the trace. S1 at -90.10,30.00 starts L1, L1 ends at -90.09,30.00
                // where F1 sits, and L2 runs on to C1 at -90.08,30.00.
                Assert.Equal(new[] { "ROOT", "SubS1", "PC1L1", "FF1", "PC1L2" }, new[] { "SubS1", "PC1L1", "FF1", "PC1L2", "ConC1" }.Select(k => rows[k]["A4"]));
                // ABC gives 7 and A gives 1, and the substation gets 7.
                Assert.Equal(new[] { "7", "7", "1", "1", "1" }, new[] { "SubS1", "PC1L1", "FF1", "PC1L2", "ConC1" }.Select(k => rows[k]["A3"]));
                // L1's coordinates are its last vertex, -90.09,30.00, not its start, stored as
                // decimals in A6/A7 and as doubles in Long/Lat.
                Assert.Equal((-90.09m, 30.00m, -90.09, 30.0), ((decimal)rows["PC1L1"]["A6"], (decimal)rows["PC1L1"]["A7"], (double)rows["PC1L1"]["Long"], (double)rows["PC1L1"]["Lat"]));
                // Only L1 has a middle vertex, so Single also checks that no other line adds a
                // midpoint row.
                DataRow mid = w.DataSetMPTfile1.Tbl_MPT.Rows.Cast<DataRow>().Single();
                Assert.Equal(("PC1L1", -90.095, 30.002), ((string)mid["SectionName"], (double)mid["MidPointX"], (double)mid["MidPointY"]));
                // Every traced section found a parent, so the button stays hidden.
                Assert.False(w.Btn_MissingParents.Visible);
                // C1 is linked to L2, the conductor whose end it sits at.
                Assert.Equal(new object[] { "1", "PC1L2", "ConC1" }, w.DataSetSTDfile1.tbl_ConToPC.Rows.Cast<DataRow>().Single().ItemArray.Take(3));

                // Both substations, consumers left out: L6 (against the flow) has no parent.
                Tick(w.TreeViewSubs, "S1", "S2");
                Tick(w.TreeViewSelectEquip, "Substations", "Primary Conductors (1)", "Fuses");
                // The time estimate for this selection is expected to read 00:00:10.
                Assert.Contains(Ui.Answering(() => w.CalcSTDTimeButton.PerformClick()), s => s.Contains("(hh:mm:ss) =>  00:00:10"));
                Assert.Empty(Ui.Answering(() => w.WriteSTDButton.PerformClick()));
                rows = Rows(w);
                // There are no Con rows now, and L6 still gets a row although it meets L5 end to
                // end.
                Assert.Equal(new[] { "FF1", "PC1L1", "PC1L2", "PC1L3", "PC1L5", "PC1L6", "SubS1", "SubS2" }, rows.Keys.OrderBy(k => k));
                // L3 starts at S2 and carries BC, which gives phase 6.
                Assert.Equal(("SubS2", "6"), (rows["PC1L3"]["A4"], rows["PC1L3"]["A3"]));
                // L6 is left without a parent, which shows the button.
                Assert.True(w.Btn_MissingParents.Visible);
                w.Btn_MissingParents.PerformClick();
                // Single also checks that the click opened exactly one such form, and using closes
                // it.
                using (var missing = Application.OpenForms.OfType<Frm_MissingParents>().Single())
                {
                    Assert.Equal(new[] { "PC1L6" }, missing.DGV_MissingParents.Rows.Cast<DataGridViewRow>().Select(r => r.Cells["A1"].Value));
                    // Only these columns are visible, in this display order.
                    Assert.Equal(new[] { "A0", "Section ID", "Phase", "Parent ID", "Lat", "Long" },
                        missing.DGV_MissingParents.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).Select(c => c.HeaderText));
                }

                string xml = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".xml");
                // Step 5 holds the export button.
                w.WizardControl1.CurrentStepIndex = 5;
                // The file argument answers the save dialog with the temp path, and no message is
                // expected.
                Assert.Empty(Ui.Answering(() => w.Btn_ExportSTDasXML.PerformClick(), file: xml));
                var saved = new DataSetSTDfile();
                saved.tbl_STD.ReadXml(xml);
                // The exported file holds all eight rows of the last compile.
                Assert.Equal(8, saved.tbl_STD.Count);

                // The switch status names its open and closed values and leaves out the third list.
                w.WizardControl1.CurrentStepIndex = 3;
                Tick(w.TreeViewSubs, "S2");
                Tick(w.TreeViewSelectEquip, "Substations", "Primary Conductors (1)", "Switches/Open Points");
                // This compile is expected to show exactly one message.
                Assert.Single(Ui.Answering(() => w.WriteSTDButton.PerformClick()));
                rows = Rows(w);
                // Each switch phase gets its own row with a -A or -B suffix, and STATUS OPEN
                // becomes O in X9.
                Assert.Equal(("O", "O"), ((string)rows["SwW1-A"]["X9"], (string)rows["SwW1-B"]["X9"]));

                // Phase based on descriptions: reclosers and fuses, which have no phase data, get all three phases.
                w.DataSetSetup1.DataTableSetup.Select("Constant = 'F Phase Config'")[0]["Value"] = mdl_GIS_EA_Globals.cPhaseSameAsDescription;
                Tick(w.TreeViewSubs, "S1");
                // Reclosers and fuses both come from the Fuses layer, so F1 yields both RclF1 and
                // FF1.
                Tick(w.TreeViewSelectEquip, "Substations", "Primary Conductors (1)", "Reclosers", "Fuses");
                Assert.Empty(Ui.Answering(() => w.WriteSTDButton.PerformClick()));
                rows = Rows(w);
                // With phase taken from descriptions, both rows get 7 although F1's PHASE field is
                // A.
                Assert.Equal(("7", "7"), (rows["RclF1"]["A3"], rows["FF1"]["A3"]));
            }
        }
        // The user drags a map equipment node onto a model equipment node.
        private static void Drop(TreeView tree, TreeNode dragged, TreeNode onto)
        {
            // Aims just inside the target node's left edge at its vertical middle. DragEventArgs
            // takes screen coordinates, hence PointToScreen.
            Point p = tree.PointToScreen(new Point(onto.Bounds.X + 2, onto.Bounds.Y + onto.Bounds.Height / 2));
            // Wraps the dragged TreeNode itself, with no keys held and Move as both the allowed
            // and the chosen effect.
            var drop = new DragEventArgs(new DataObject(dragged), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move);
            // OnDragDrop is protected, so it is invoked by reflection to raise the tree's DragDrop
            // handlers without a real mouse drag.
            typeof(Control).GetMethod("OnDragDrop", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(tree, new object[] { drop });
        }

        private static TreeNode Node(TreeView tree, string textStart)
        {
            // Expands first so nested nodes are shown and get non-empty Bounds, which Drop relies
            // on.
            tree.ExpandAll();
            var nodes = new List<TreeNode>();
            // Collects nodes depth first, each parent before its children.
            void Walk(TreeNodeCollection c) { foreach (TreeNode n in c) { nodes.Add(n); Walk(n.Nodes); } }
            Walk(tree.Nodes);
            // Returns the first match in that order, and First throws if no node starts with the
            // text.
            return nodes.First(n => n.Text.StartsWith(textStart));
        }

        // Run 1 pairs the conductors' and the fuse's empty name fields with model equipment and saves the .rec; run 2
        // opens and applies it and resolves: the model rows get the same names.
        [Fact]
        public void A_rec_file_saved_in_one_run_and_applied_in_the_next_resolves_the_same_names()
        {
            // Both runs share this path: the first saves to it and the second opens it.
            string rec = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".rec");
            string[] Run(bool first)
            {
                // Each run builds a fresh wizard, so run 2 starts with none of run 1's pairings.
                using (var w = OpenCompilePage())
                {
                    // Seeds the model equipment list: a header line, then equipment lines split on
                    // commas into the SEQ table's columns.
                    foreach (string line in new[] { "MILSOFT SEQ WM ASCII,001,TEST", "336 ACSR,1", "1/0 ACSR,1", "RECLOSER,10,4", "65T,10,5" })
                        w.DataSetSEQfile1.tbl_SEQ.Rows.Add(line.Split(','));
                    Tick(w.TreeViewSubs, "S1");
                    Tick(w.TreeViewSelectEquip, "Substations", "Primary Conductors (1)", "Fuses");
                    Assert.Empty(Ui.Answering(() => w.WriteSTDButton.PerformClick()));
                    ((Button)w.Controls.Find("nextButton", true).Single()).PerformClick();
                    // Step 4 is the reconcile page.
                    Assert.Equal(4, w.WizardControl1.CurrentStepIndex);
                    if (first)
                    {
                        // Pairs the empty-name conductor group with 336 ACSR and the empty-name
                        // fuse group with 65T.
                        Drop(w.TreeViewModelEquip, Node(w.TreeViewUnresolvedEquip, "Empty Fields (Overhead Conductor"), Node(w.TreeViewModelEquip, "336 ACSR"));
                        Drop(w.TreeViewModelEquip, Node(w.TreeViewUnresolvedEquip, "Empty Fields (Fuse"), Node(w.TreeViewModelEquip, "65T"));
                        // Saves the pairings to the shared .rec path, and the save shows no
                        // message.
                        Assert.Empty(Ui.Answering(() => w.BtnRecEquipSaveAs.PerformClick(), file: rec));
                    }
                    else
                    {
                        // Opening the .rec shows one message.
                        Assert.Single(Ui.Answering(() => w.BtnRecEquipOpen.PerformClick(), file: rec));
                        // Run 2 applies the opened pairings and then resolves, while run 1 reads
                        // its rows straight after the drops.
                        w.BtnRecEquipApply.PerformClick();
                        w.BtnResolveEquip.PerformClick();
                    }
                    var rows = Rows(w);
                    // Returns X9 to X12 of L1, L2 and F1 in that order, twelve strings in all.
                    return new[] { "PC1L1", "PC1L2", "FF1" }.SelectMany(k => new[] { "X9", "X10", "X11", "X12" }.Select(c => rows[k][c].ToString())).ToArray();
                }
            }
            string[] saved = Run(true);
            // Each conductor row reads 336 ACSR, 336 ACSR, S1, 336 ACSR, and the fuse reads 65T,
            // 65T, S1 and an empty X12. S1 is the substation traced from.
            Assert.Equal(new[] { "336 ACSR", "336 ACSR", "S1", "336 ACSR", "336 ACSR", "336 ACSR", "S1", "336 ACSR", "65T", "65T", "S1", "" }, saved);
            // Applying the saved file in a fresh wizard must give exactly the first run's names.
            Assert.Equal(saved, Run(false));
        }
    }
}
