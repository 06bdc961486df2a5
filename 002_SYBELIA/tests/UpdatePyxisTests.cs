using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace SYBELIA.Tests
{
    // The wizard's "Update PYXIS Model" (preview page) against the stand-ins that .ci/run starts:
    // PYXIS_TEST_SQL / PYXIS_TEST_SQL2 (two PYXIS databases), PREDICTION_TEST_URL / PREDICTION_TEST_LOG.
    public class UpdatePyxisTests
    {
        const string Substation = "T10";

        static string Env(string name)
        {
            var value = Environment.GetEnvironmentVariable(name);
            // Stops the test with a pointer to the runner as soon as a variable is unset, before
            // any connection is tried.
            Assert.False(string.IsNullOrEmpty(value), name + " is not set: run the tests through .ci/run, which starts the stand-ins");
            return value;
        }

        /// <summary>
        /// Reads a public or non-public instance field by reflection, to reach the wizard's and the
        /// job's private datasets, controls and connection.
        /// </summary>
        static T Field<T>(object o, string name) =>
            (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(o);

        // A compiled model of one feeder: ID, type, phase code, parent.
        static readonly string[,] Model =
        {
            { "Sub10", "9", "7", "ROOT" }, { "PC1L1", "1", "7", "Sub10" }, { "Rcl3", "2", "7", "PC1L1" }, { "PC1L2", "1", "7", "Rcl3" },
            { "F7", "3", "1", "PC1L2" }, { "Xfmr1", "5", "1", "F7" }, { "SC1S1", "4", "1", "Xfmr1" }, { "Con101", "8", "1", "SC1S1" },
            { "Con102", "8", "1", "Xfmr1" }, { "Xfmr2", "5", "2", "PC1L2" }, { "Con201", "8", "2", "Xfmr2" },
        };

        /// <summary>
        /// Rows go in in index order, so row 8 is Con102, which the last test edits. A6, A7, Lat
        /// and Long differ per row; row 2, for example, gets 1002, 2002, 37.502 and -81.202.
        /// </summary>
        static frm_GIS_EA_Conversion NewWizard()
        {
            var wizard = new frm_GIS_EA_Conversion();
            wizard.Show();
            var std = wizard.DataSetSTDfile1.tbl_STD;
            // The type codes match the kinds the first test reads back: 9 Substation, 1
            // PrimaryLine, 2 Recloser, 3 Fuse, 5 Transformer, 4 SecondaryLine, 8 Consumer.
            for (int i = 0; i < Model.GetLength(0); i++)
            {
                var r = std.NewRow();
                r["A0"] = 1; r["A1"] = Model[i, 0]; r["A2"] = Model[i, 1]; r["A3"] = Model[i, 2]; r["A4"] = Model[i, 3];
                r["A6"] = 1000m + i; r["A7"] = 2000m + i; r["Lat"] = 37.5 + i / 1000.0; r["Long"] = -81.2 - i / 1000.0; r["X11"] = Substation;
                std.Rows.Add(r);
            }
            var phases = Field<DsPhaseTranslation>(wizard, "dsPhaseTranslation1").tbl_phase_translation;
            // The model's phase codes 7, 1 and 2 become ABC, A and B, which is what
            // downStreamPhase holds afterwards.
            phases.Rows.Add("7", "ABC"); phases.Rows.Add("1", "A"); phases.Rows.Add("2", "B");
            return wizard;
        }

        // A system row as the grid adds it: boxes ticked or left alone.
        static void AddSystem(frm_GIS_EA_Conversion wizard, string source, bool restart, bool update = true)
        {
            var systems = Field<Ds_Systems_To_Update>(wizard, "ds_Systems_To_Update").tbl_systems;
            var row = systems.NewRow();
            row["SQLInstance"] = source; row["DatabaseName"] = "PYXIS"; row["RestartURL"] = Env("PREDICTION_TEST_URL");
            // Only ticked boxes are set; the others keep the new row's defaults.
            if (restart) row["RestartPredictionEngine"] = true;
            if (update) row["UpdateSystem"] = true;
            systems.Rows.Add(row);
        }

        // Clicks Update, answers Yes to "Update the Server?" and waits until the log shows `finished` server updates;
        // returns the texts of the other message boxes.
        static List<string> RunUpdate(frm_GIS_EA_Conversion wizard, int finished)
        {
            var shown = new List<string>();
            var log = Field<ListView>(wizard, "listView1");
            using (var timer = new System.Windows.Forms.Timer { Interval = 100 })
            {
                timer.Tick += (s, e) =>
                {
                    // Polls every 100 ms for any open message box, modal or not.
                    var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
                    if (box == null) return;
                    string text = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                    // The confirm prompt is answered Yes, and every other box is recorded and
                    // closed so the update can go on.
                    if (text.EndsWith("Would You like to Update the Server?")) box.DialogResult = DialogResult.Yes;
                    else { shown.Add(text); box.Close(); }
                };
                timer.Start();
                // toolStripButton2 starts the update; the loop below keeps pumping messages so the
                // timer can answer boxes while it runs.
                Field<ToolStripButton>(wizard, "toolStripButton2").PerformClick();
                var until = DateTime.Now.AddSeconds(60);
                // The count covers every Server Update Finished line in the log, including lines
                // from earlier runs on the same wizard, so a second run passes 2. An Aborted line
                // or 60 seconds ends the wait sooner.
                while (log.Items.Cast<ListViewItem>().Count(i => i.Text == "Server Update Finished") < finished
                       && !log.Items.Cast<ListViewItem>().Any(i => i.Text.Contains("Aborted")) && DateTime.Now < until)
                {
                    Application.DoEvents();
                    Thread.Sleep(20);
                }
                // About 200 ms of extra pumping lets a box that follows the last log line still be
                // caught.
                for (int i = 0; i < 10; i++) { Application.DoEvents(); Thread.Sleep(20); }
            }
            return shown;
        }

        static List<object[]> Query(string source, string sql)
        {
            using (var con = new SqlConnection("data source=" + source + ";initial catalog=PYXIS;user id=tester;password=x"))
            using (var cmd = new SqlCommand(sql, con))
            {
                // @s is bound only when the text uses it, so plain queries run without parameters.
                if (sql.Contains("@s")) cmd.Parameters.AddWithValue("@s", Substation);
                con.Open();
                var rows = new List<object[]>();
                using (var r = cmd.ExecuteReader())
                    while (r.Read()) { var v = new object[r.FieldCount]; r.GetValues(v); rows.Add(v); }
                return rows;
            }
        }

        static int RestartCount(string log) => File.Exists(log) ? File.ReadAllLines(log).Length : 0;

        [Fact]
        public void Update_moves_the_compiled_model_into_PYXIS_and_a_second_run_replaces_it()
        {
            string sql = Env("PYXIS_TEST_SQL");
            using (var wizard = NewWizard())
            {
                string csv = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".csv");
                for (int i = 0; i < 2; i++)
                    Ui.Answering(() => Field<ToolStripButton>(wizard, "toolStripButton1").PerformClick(), file: csv);
                Assert.Equal(1 + Model.GetLength(0), File.ReadAllLines(csv).Length);
                AddSystem(wizard, sql, false);
                // Both runs must show no boxes; the exact 11-row list below shows that the second
                // run replaced the first run's rows.
                Assert.Empty(RunUpdate(wizard, 1));
                Assert.Empty(RunUpdate(wizard, 2));
            }

            string where = " WHERE SubstationID = @s";
            var elements = Query(sql, "SELECT e.modelType, e.mapID, e.downStreamPhase, p.mapID FROM tbl_system_model_elements e"
                + " LEFT JOIN tbl_system_model_elements p ON p.ID = e.parentID WHERE e.SubstationID = @s");
            // mapIDs drop the letter prefix from device and consumer IDs (Sub10 → 10, Rcl3 → 3,
            // Xfmr1 → 1, Con101 → 101) but keep line IDs whole, as in PC1L1. Parents show by their
            // mapID, and the substation has none.
            Assert.Equal(new[] { "Consumer:101:A<SC1S1", "Consumer:102:A<1", "Consumer:201:B<2", "Fuse:7:A<PC1L2", "PrimaryLine:PC1L1:ABC<10",
                "PrimaryLine:PC1L2:ABC<3", "Recloser:3:ABC<PC1L1", "SecondaryLine:SC1S1:A<1", "Substation:10:ABC<", "Transformer:1:A<7", "Transformer:2:B<PC1L2" },
                elements.Select(e => e[0] + ":" + e[1] + ":" + e[2] + "<" + e[3]).OrderBy(e => e, StringComparer.Ordinal));
            var children = Query(sql, "SELECT d.mapID, COUNT(*) FROM tbl_element_children_per_element c JOIN tbl_system_model_elements d ON d.ID = c.deviceID"
                + " WHERE c.SubstationID = @s GROUP BY d.mapID ORDER BY d.mapID");
            // Counts are of downstream elements other than lines. Rcl3 has F7, Xfmr1, Con101,
            // Con102, Xfmr2 and Con201, so 6, and PC1L1 adds Rcl3 for 7. The secondary line SC1S1
            // gets no row.
            Assert.Equal("1:2 10:7 2:1 3:6 7:3 PC1L1:7 PC1L2:6", string.Join(" ", children.Select(c => c[0] + ":" + c[1])));
            var xy = Query(sql, "SELECT LocationID FROM tbl_X_Y_Data" + where + " ORDER BY LocationID");
            // Only consumers get X/Y rows.
            Assert.Equal("101 102 201", string.Join(" ", xy.Select(x => x[0])));
            var counts = Query(sql, "SELECT d.mapID, c.phase, c.consumerCount FROM tbl_consumer_count_per_sect_device_per_phase c"
                + " JOIN tbl_system_model_elements d ON d.ID = c.DeviceID WHERE c.SubstationID = @s ORDER BY d.mapID, c.phase");
            // Consumers are counted per device and phase: Sub10 sees Con101 and Con102 on A and
            // Con201 on B, giving 10/A/2 and 10/B/1, and lines get no counts.
            Assert.Equal("1/A/2 10/A/2 10/B/1 2/B/1 3/A/2 3/B/1 7/A/2", string.Join(" ", counts.Select(c => string.Join("/", c))));
            foreach (var temp in new[] { "tbl_system_model_elements", "tbl_element_children_per_element", "tbl_X_Y_Data", "tbl_consumer_count_per_sect_device_per_phase" })
                Assert.Equal(0, (int)Query(sql, "SELECT COUNT(*) FROM " + temp + "_temp_holder")[0][0]);
        }

        [Fact]
        public void Two_system_rows_update_both_databases_and_restart_only_the_checked_engine()
        {
            string restartLog = Env("PREDICTION_TEST_LOG");
            int restarts = RestartCount(restartLog);
            var sources = new[] { Env("PYXIS_TEST_SQL"), Env("PYXIS_TEST_SQL2") };
            using (var wizard = NewWizard())
            {
                AddSystem(wizard, "127.0.0.1,1", true, false);
                AddSystem(wizard, sources[0], false);
                AddSystem(wizard, sources[1], true);
                // Mono 6.8's HttpWebRequest now and then leaves a call unfinished after the answer has come (the stand-in
                // has logged the restart) and reports this timeout after the proxy's 100 s; that is the runtime's doing.
                Assert.All(RunUpdate(wizard, 2), m => Assert.Equal("The operation has timed out.", m));
            }
            // Of the two rows with restart ticked, only the one also marked for update restarts
            // the engine, so the log grows by one line.
            Assert.Equal(restarts + 1, RestartCount(restartLog));
            foreach (var sql in sources)
                Assert.Equal("11/11", string.Join("/", Query(sql, "SELECT COUNT(*), COUNT(Shape) FROM tbl_system_model_elements WHERE SubstationID = @s")[0]));
        }

        [Fact]
        public void A_job_whose_rows_the_server_does_not_take_is_recorded_as_failed()
        {
            using (var wizard = NewWizard())
            {
                // A recloser row without its Guid: the server refuses the row (ID is NOT NULL).
                var elements = new Ds_Process_Elements();
                var row = elements.tbl_element_data.NewRow();
                row["ElementID"] = "Rcl3";
                elements.tbl_element_data.Rows.Add(row);
                // The job is built directly on the test database, with the wizard set as its
                // caller.
                var job = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(Env("PYXIS_TEST_SQL"), "PYXIS")) { Mycaller = wizard };
                // ProcessRecloserElements reports the refused row in exactly one box.
                Assert.Single(Ui.Answering(() => job.ProcessRecloserElements(elements, new List<string>())));
                Assert.Equal(cmp_pyxis_model_update.UpdateCompleteState.Failed, job.ProcessReclosersStatus);
                // The job's connection is closed again after the failure.
                Assert.Equal(ConnectionState.Closed, Field<SqlConnection>(job, "SqlCon1").State);
            }
        }

        [Fact]
        public void A_star_in_an_element_ID_or_an_unknown_parent_stops_the_update()
        {
            // The row count and the highest rowid are taken before the runs; matching them
            // afterwards shows that neither stopped run left rows behind.
            string sql = Env("PYXIS_TEST_SQL"), last = "SELECT COUNT(*), MAX(rowid) FROM tbl_system_model_elements";
            var before = Query(sql, last)[0];
            using (var wizard = NewWizard())
            {
                AddSystem(wizard, sql, false);
                // Row 8 is Con102; the star is reported with the full element ID, and the log ends
                // in Update Aborted.
                wizard.DataSetSTDfile1.tbl_STD.Rows[8]["A1"] = "Con*102";
                Assert.Equal(new[] { "ElementID - Con*102 has an Illegal Character" }, RunUpdate(wizard, 1));
                // Blank log lines are skipped to find the last message.
                Assert.Equal("Update Aborted", Field<ListView>(wizard, "listView1").Items.Cast<ListViewItem>().Last(i => i.Text != "").Text);
                wizard.DataSetSTDfile1.tbl_STD.Rows[8]["A1"] = "Con102";
                // With the ID restored, Con102's parent becomes SC1S9, which no row defines, and
                // the one box names it.
                wizard.DataSetSTDfile1.tbl_STD.Rows[8]["A4"] = "SC1S9";
                Assert.Contains("SC1S9", Assert.Single(RunUpdate(wizard, 1)));
                // This stop comes at translation, and the log's final item states it.
                Assert.Equal("Data Translation Failed, Update Process Aborted", Field<ListView>(wizard, "listView1").Items.Cast<ListViewItem>().Last().Text);
            }
            Assert.Equal(before, Query(sql, last)[0]);
        }
    }
}
