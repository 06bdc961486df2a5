using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using ESRI.ArcGIS.StandIn;

namespace SYBELIA.Tests
{
    /// <summary>What the tests share: a map from XML set in the globals as the wizard command does, and the
    /// modal boxes and file dialogs a job shows (under Mono forms in Application.OpenForms) answered as a user would.</summary>
    internal static class Ui
    {
        public static ESRI.ArcGIS.Framework.Application OpenMap(string mapXml)
        {
            string file = Path.GetTempFileName();
            File.WriteAllText(file, mapXml);
            ESRI.ArcGIS.Framework.Application app = MapFile.Load(file);
            new com_GIS_EA_Conversion_PYXIS().OnCreate(app);
            return app;
        }

        /// <summary>Runs the action; answers each MsgBox with the given result and each file dialog with the
        /// given file (typed into its name box, then its Open/Save button), answering the boxes that button opens too.
        /// Returns the box texts shown.</summary>
        public static List<string> Answering(Action action, DialogResult answer = DialogResult.OK, string file = null)
        {
            var shown = new List<string>();
            bool clicking = false;
            var timer = new Timer { Interval = 50 };
            timer.Tick += (s, e) =>
            {
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Visible && f.Modal).ToList())
                {
                    if (f.GetType().Name == "MessageBoxForm")
                    {
                        shown.Add((string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f));
                        f.DialogResult = answer;
                    }
                    else if (f.GetType().Name == "DialogForm" && file != null && !clicking)
                    {
                        object dialog = f.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f);
                        ((ComboBox)Field(dialog, "fileNameComboBox")).Text = file;
                        // Clicked after this tick, so the timer also answers a box the click opens (an overwrite prompt).
                        clicking = true;
                        f.BeginInvoke((Action)(() => { try { ((Button)Field(dialog, "openSaveButton")).PerformClick(); } finally { clicking = false; } }));
                    }
                }
            };
            timer.Start();
            try { action(); }
            finally { timer.Dispose(); }
            return shown;
        }

        /// <summary>Runs the action; when it shows a modal form of type T, hands it to the user's part.</summary>
        public static void WithDialog<T>(Action action, Action<T> user) where T : Form
        {
            var timer = new Timer { Interval = 50 };
            timer.Tick += (s, e) =>
            {
                T dialog = Application.OpenForms.OfType<T>().FirstOrDefault(f => f.Visible && f.Modal);
                if (dialog == null) return;
                timer.Stop();
                user(dialog);
            };
            timer.Start();
            try { action(); }
            finally { timer.Dispose(); }
        }

        /// <summary>The user picks the item of a combo box (a user's pick also commits it).</summary>
        public static void Pick(ComboBox combo, string item)
        {
            combo.SelectedItem = item;
            typeof(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(combo, new object[] { EventArgs.Empty });
        }

        /// <summary>The user ticks the node with the given text (anywhere in the tree).</summary>
        public static void Tick(TreeView tree, string text)
        {
            TreeNode node = All(tree.Nodes).First(n => n.Text == text);
            node.Checked = true;
            typeof(TreeView).GetMethod("OnAfterCheck", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(tree, new object[] { new TreeViewEventArgs(node, TreeViewAction.ByMouse) });
        }

        private static IEnumerable<TreeNode> All(TreeNodeCollection nodes)
        {
            foreach (TreeNode n in nodes)
            {
                yield return n;
                foreach (TreeNode c in All(n.Nodes)) yield return c;
            }
        }

        public static T Find<T>(Form form, string name) where T : Control
        {
            return (T)form.Controls.Find(name, true).Single();
        }

        /// <summary>Steps 1-3 of the substation tools: the layer, its ID field, the substations; each step's Next button.</summary>
        public static void ChooseSubstations(Form form, string layer, string field, params string[] subs)
        {
            Pick(Find<ComboBox>(form, "CbSubLayer"), layer);
            Find<Button>(form, "BtnNextSubLayer").PerformClick();
            Pick(Find<ComboBox>(form, "CbSubIDField"), field);
            Find<Button>(form, "BtnNextSubIDField").PerformClick();
            foreach (string sub in subs) Tick(Find<TreeView>(form, "TreeViewSub"), sub);
            Control next = form.Controls.Find("BtnNextTreeViewSub", true).SingleOrDefault();
            if (next != null) ((Button)next).PerformClick();
        }

        private static object Field(object o, string name)
        {
            for (Type t = o.GetType(); t != null; t = t.BaseType)
            {
                FieldInfo fi = t.GetField(name, BindingFlags.NonPublic | BindingFlags.Instance);
                if (fi != null) return fi.GetValue(o);
            }
            throw new MissingFieldException(o.GetType().Name, name);
        }
    }
}
