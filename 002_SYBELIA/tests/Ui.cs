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
        /// given file (typed into its name box, then its Open/Save button). Returns the box texts shown.</summary>
        public static List<string> Answering(Action action, DialogResult answer = DialogResult.OK, string file = null)
        {
            var shown = new List<string>();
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
                    else if (f.GetType().Name == "DialogForm" && file != null)
                    {
                        object dialog = f.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f);
                        ((ComboBox)Field(dialog, "fileNameComboBox")).Text = file;
                        ((Button)Field(dialog, "openSaveButton")).PerformClick();
                    }
                }
            };
            timer.Start();
            try { action(); }
            finally { timer.Dispose(); }
            return shown;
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
