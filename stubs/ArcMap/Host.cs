// Stand-in for the ArcMap host program. It does ArcMap's part and no more: loads a map file (the ArcObjects
// stand-in's XML format) and the plug-in assemblies named on the command line, creates each public command
// (BaseCommand) and dockable window (IDockableWindowDef) in them, calls OnCreate(application), and shows a
// button per command, a menu of the dockable windows (each at its form's own size), a plain view of the map state
// and "Save map". An exception that escapes a plug-in's handler is shown in a message box.
// Usage: ArcMapHost.exe <map.xml> <plugin.dll> [<plugin.dll> ...]
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using ESRI.ArcGIS.ADF.BaseClasses;
using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.StandIn;
using Application = ESRI.ArcGIS.Framework.Application;

namespace ArcMapHost
{
    public class HostForm : Form
    {
        readonly Application app;
        readonly string mapPath;
        readonly TextBox view = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, WordWrap = false, Font = new System.Drawing.Font("Monospace", 9) };
        readonly FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Top, AutoSize = true };
        readonly ToolStripStatusLabel status = new ToolStripStatusLabel();
        readonly ToolTip tips = new ToolTip();

        public HostForm(Application app, string mapPath, IEnumerable<string> plugins)
        {
            this.app = app;
            this.mapPath = mapPath;
            Text = "ArcMap stand-in - " + Path.GetFileName(mapPath);
            Width = 1000; Height = 700;
            var menu = new MenuStrip();
            var file = new ToolStripMenuItem("File");
            file.DropDownItems.Add("Save map", null, (s, e) => SaveMap());
            var windows = new ToolStripMenuItem("Windows");
            menu.Items.Add(file); menu.Items.Add(windows);
            var strip = new StatusStrip(); strip.Items.Add(status);
            Controls.Add(view); Controls.Add(buttons); Controls.Add(menu); Controls.Add(strip);
            MainMenuStrip = menu;
            app.HostHandle = Handle.ToInt32();
            app.StateChanged += (s, e) => { if (InvokeRequired) BeginInvoke((Action)RefreshView); else RefreshView(); };
            foreach (var dll in plugins)
                foreach (var type in Assembly.LoadFrom(Path.GetFullPath(dll)).GetExportedTypes())
                {
                    if (type.IsAbstract || type.GetConstructor(Type.EmptyTypes) == null) continue;
                    if (typeof(BaseCommand).IsAssignableFrom(type)) AddCommand(type);
                    else if (typeof(IDockableWindowDef).IsAssignableFrom(type)) AddWindow(windows, type);
                }
            RefreshView();
        }

        void AddCommand(Type type)
        {
            var cmd = (BaseCommand)Activator.CreateInstance(type);
            cmd.OnCreate(app);
            var b = new Button { Text = string.IsNullOrEmpty(cmd.Caption) ? type.Name : cmd.Caption, AutoSize = true, Name = type.Name };
            tips.SetToolTip(b, cmd.Tooltip);
            b.Click += (s, e) => Run(type.Name, cmd.OnClick);
            buttons.Controls.Add(b);
        }

        void AddWindow(ToolStripMenuItem windows, Type type)
        {
            var def = (IDockableWindowDef)Activator.CreateInstance(type);
            def.OnCreate(app);
            string caption = !string.IsNullOrEmpty(def.Caption) ? def.Caption : !string.IsNullOrEmpty(def.Name) ? def.Name : type.Name;
            Form shown = null;
            var fitted = System.Drawing.Size.Empty;
            windows.DropDownItems.Add(caption, null, (s, e) =>
            {
                if (shown == null || shown.IsDisposed)
                {
                    var child = Control.FromHandle(new IntPtr(def.ChildHWND)) ?? def as Control;
                    shown = new Form { Text = caption, Width = 640, Height = 480 };
                    if (child is Form f)
                    {
                        f.TopLevel = false; f.FormBorderStyle = FormBorderStyle.None; f.Visible = true;
                        // The window takes the form's own size, as the form has scaled itself to the font on Load.
                        if (fitted.IsEmpty) f.Load += (fs, fe) => { fitted = f.Size; shown.ClientSize = fitted; f.Dock = DockStyle.Fill; };
                        else { shown.ClientSize = fitted; f.Dock = DockStyle.Fill; }
                    }
                    else child.Dock = DockStyle.Fill;
                    shown.Controls.Add(child);
                    shown.FormClosing += (fs, fe) => { shown.Controls.Remove(child); };
                }
                shown.Show(this);
            });
        }

        void Run(string what, Action action)
        {
            try { action(); status.Text = what + " done"; }
            catch (Exception ex) { status.Text = what + ": " + ex.Message; Console.Error.WriteLine(ex); }
            RefreshView();
        }

        void RefreshView() { view.Text = MapFile.Describe(app).Replace("\n", Environment.NewLine); view.Select(0, 0); }

        void SaveMap()
        {
            using (var dlg = new SaveFileDialog { Filter = "Map files (*.xml)|*.xml", FileName = Path.GetFileName(mapPath) })
                if (dlg.ShowDialog(this) == DialogResult.OK) Run("Save map", () => MapFile.Save(app, dlg.FileName));
        }

        [STAThread]
        static int Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("usage: ArcMapHost.exe <map.xml> <plugin.dll> [<plugin.dll> ...]"); return 2; }
            System.Windows.Forms.Application.EnableVisualStyles();
            var app = MapFile.Load(args[0]);
            var plugins = new List<string>(args); plugins.RemoveAt(0);
            // A plug-in's own dependencies load from its folder, as ArcMap finds them beside the plug-in.
            AppDomain.CurrentDomain.AssemblyResolve += (s, e) =>
            {
                foreach (var dll in plugins)
                {
                    var path = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(dll)), new AssemblyName(e.Name).Name + ".dll");
                    if (File.Exists(path)) return Assembly.LoadFrom(path);
                }
                return null;
            };
            // As ArcMap does, an exception that escapes a plug-in's handler is reported and the host goes on running.
            System.Windows.Forms.Application.ThreadException += (s, e) => MessageBox.Show(e.Exception.Message, "ArcMap");
            System.Windows.Forms.Application.Run(new HostForm(app, args[0], plugins));
            return 0;
        }
    }
}
