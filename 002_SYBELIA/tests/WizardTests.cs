/*
 * Drives the conversion wizard form through its map setup page and its page order. Each test opens
 * a one-layer map, deletes the setup files directory and shows a fresh frm_GIS_EA_Conversion. It
 * then presses wizard buttons by name or calls the form's private click handlers by reflection.
 * Finally it checks the grids' data views, the files on disk and the current step index.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace SYBELIA.Tests
{
    // The wizard's map setup page (the .sup setup file) and its page order.
    public class WizardTests
    {
        /// <summary>
        /// One point layer with one string field and one feature; the first test reads its name
        /// back as the MapName of the setup rows.
        /// </summary>
        private const string MapXml = @"<map name='Wizard'>
  <layer name='Subs' shape='point' network='junction' source='true'>
    <field name='ID' type='string'/>
    <feature oid='1' x='0' y='0' ID='S1'/>
  </layer>
</map>";

        // The map opened as the command's OnCreate does, with no setup remembered from an earlier run.
        private static frm_GIS_EA_Conversion OpenWizard()
        {
            Ui.OpenMap(MapXml);
            // Deleting the directory keeps a setup from an earlier test out of the new wizard; the
            // Cancel test's second wizard is built without this call so that what the first one
            // left behind is read back.
            if (Directory.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory))
                Directory.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory, true);
            var w = new frm_GIS_EA_Conversion();
            w.Show();
            return w;
        }

        private static void Click(frm_GIS_EA_Conversion w, string handler, DialogResult answer = DialogResult.OK, string file = null)
        {
            // The handler name must match a private instance method taking (sender, EventArgs): a
            // misspelt name makes GetMethod return null and the call throw NullReferenceException,
            // and an exception inside the handler arrives wrapped in TargetInvocationException.
            Ui.Answering(() => typeof(frm_GIS_EA_Conversion).GetMethod(handler, BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(w, new object[] { w, EventArgs.Empty }), answer, file);
        }

        private static void Wizard(frm_GIS_EA_Conversion w, string button)
        {
            // Find searches child controls recursively by Name, and Single throws unless exactly
            // one control has that name.
            Ui.Answering(() => ((Button)w.WizardControl1.Controls.Find(button, true).Single()).PerformClick());
        }

        /// <summary>
        /// A new random name under the temp folder on each call, so saved files never collide
        /// between tests or runs.
        /// </summary>
        private static string Sup() => Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".sup");

        [Fact]
        public void New_then_Save_As_gives_a_setup_that_another_wizard_opens_Apply_keeps_edits_Save_as_text_lists_it_Delete_removes_it()
        {
            string first = Sup(), saved = Sup();
            using (var w = OpenWizard())
            {
                Wizard(w, "nextButton");
                Click(w, "BtnMapSetupNew_Click", file: first);
                // For this one-layer map, New fills the setup table with 52 rows.
                Assert.Equal(52, w.DataSetSetup1.DataTableSetup.Count);
                w.DataGridViewSub.Rows[2].Cells[2].Value = "7";
                Click(w, "BtnMapSetupSaveAs_Click", file: saved);
                // This edit comes after Save As and before Apply; the second wizard still reads
                // "Consumers" from the saved file, so Apply writes into the file last saved.
                w.DataGridViewCon.Rows[0].Cells[2].Value = "Consumers";
                Click(w, "BtnMapSetupApply_Click");
                string txt = Path.ChangeExtension(saved, ".txt");
                Click(w, "Btn_SaveSetupAsTxt_Click", file: txt);
                // The edited row appears as its flag, label and value 7, followed by a blank line
                // before the next entry.
                Assert.Contains("(False) Sub Number =  7" + Environment.NewLine + Environment.NewLine + "PC1", File.ReadAllText(txt));
            }
            using (var w = OpenWizard())
            {
                Wizard(w, "nextButton");
                // A fresh wizard opening the saved file must show both the edit made before Save
                // As and the one made before Apply.
                Click(w, "BtnMapSetupOpen_Click", file: saved);
                Assert.Equal(saved, w.TxtMapSetupFile.Text);
                Assert.Equal("7", w.DataViewSub[2]["Value"]);
                Assert.Equal(false, w.DataViewSub[2]["FieldOrConstant"]);
                Assert.Equal("Consumers", w.DataViewCon[0]["Value"]);
                Assert.Equal("Wizard", w.DataViewCon[0]["MapName"]);

                Click(w, "BtnMapSetupDelete_Click", DialogResult.Yes);
                Assert.False(File.Exists(saved));
                Assert.Equal("", w.TxtMapSetupFile.Text);
                // Delete removes only the file shown in TxtMapSetupFile; the file created by New
                // at the start of the test stays.
                Assert.True(File.Exists(first));
            }
        }

        [Fact]
        public void Cancel_on_the_setup_page_puts_back_the_last_applied_setup()
        {
            using (var w = OpenWizard())
            {
                Wizard(w, "nextButton");
                Click(w, "BtnMapSetupNew_Click", file: Sup());
                w.DataGridViewSub.Rows[2].Cells[2].Value = "applied";
                Click(w, "BtnMapSetupApply_Click");
                // This edit is never applied, so the reopened wizard must not show it.
                w.DataGridViewSub.Rows[2].Cells[2].Value = "not applied";
                Ui.Answering(() => ((Button)w.WizardControl1.Controls.Find("cancelButton", true).Single()).PerformClick(), DialogResult.Yes);
                Assert.True(w.IsDisposed);
            }
            // Built without OpenWizard, so the setup files directory written by the first wizard
            // is kept and the page must show the applied value.
            using (var w = new frm_GIS_EA_Conversion())
            {
                w.Show();
                Wizard(w, "nextButton");
                Assert.Equal("applied", w.DataViewSub[2]["Value"]);
            }
        }

        [Fact]
        public void Next_goes_through_every_page_in_the_handlers_order_and_Back_returns_to_the_start()
        {
            using (var w = OpenWizard())
            {
                var pages = new List<int>();
                // Six Next presses from step 0 reach step 6 and six Back presses return to 0, so
                // the expected list is 1 to 6, then 5 down to 0.
                for (int i = 0; i < 6; i++)
                {
                    w.WizardControl1.NextButtonEnabled = true; // as each page's own job (.seq, compile, resolve, update) does
                    Wizard(w, "nextButton");
                    pages.Add(w.WizardControl1.CurrentStepIndex);
                }
                for (int i = 0; i < 6; i++)
                {
                    Wizard(w, "backButton");
                    pages.Add(w.WizardControl1.CurrentStepIndex);
                }
                Assert.Equal(new[] { 1, 2, 3, 4, 5, 6, 5, 4, 3, 2, 1, 0 }, pages);
            }
        }
    }
}
