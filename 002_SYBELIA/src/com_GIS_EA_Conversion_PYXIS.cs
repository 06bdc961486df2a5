using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;

using ESRI.ArcGIS.ADF.BaseClasses;
using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.ADF.CATIDs;


namespace SYBELIA
{
    [
    ProgId("GIS_EA_Conversion.com_GIS_EA_Conversion"),
    Microsoft.VisualBasic.ComClass("8DB50C52-DA35-4505-A44C-8D541FBFE318","5A139C13-02A9-4ba7-8642-751020E256D4","31770DB9-FED2-4d56-8E18-10EF932E03B0")
    ]
    public class com_GIS_EA_Conversion_PYXIS : BaseCommand
    {
        #region COM Registration Function(s)
        /// <summary>
        /// These values must match the ComClass attribute above. Changing them registers the
        /// command as a new COM class.
        /// </summary>
        public const string ClassId = "8DB50C52-DA35-4505-A44C-8D541FBFE318";
        public const string InterfaceId = "5A139C13-02A9-4ba7-8642-751020E256D4";
        public const string EventsId = "31770DB9-FED2-4d56-8E18-10EF932E03B0";

        [ComRegisterFunction()]
        [ComVisible(false)]
        public static void RegisterFunction(Type registerType)
        {
            
            // Required for ArcGIS Component Category Registrar support
            ArcGISCategoryRegistration(registerType);
        }

        [ComUnregisterFunction()]
        [ComVisible(false)]
        public static void UnregisterFunction(Type registerType)
        {
            // Required for ArcGIS Component Category Registrar support
            ArcGISCategoryUnregistration(registerType);
        }

        #region ArcGIS Component Category Registrar generated code
        /// <summary>
        /// Required method for ArcGIS Component Category registration - 
        /// Do not modify the contents of this method with the code editor.
        /// </summary>
        private static void ArcGISCategoryRegistration(Type registerType)
        {
            // The doubled braces emit literal braces, giving a key of the form CLSID\{guid}, which
            // the category registrar expects.
            string regKey = string.Format("HKEY_CLASSES_ROOT\\CLSID\\{{{0}}}", registerType.GUID);
            MxCommands.Register(regKey);

        }
        /// <summary>
        /// Required method for ArcGIS Component Category unregistration - 
        /// Do not modify the contents of this method with the code editor.
        /// </summary>
        private static void ArcGISCategoryUnregistration(Type registerType)
        {
            string regKey = string.Format("HKEY_CLASSES_ROOT\\CLSID\\{{{0}}}", registerType.GUID);
            MxCommands.Unregister(regKey);
        }

        #endregion
        #endregion

        private IApplication m_App;

        public com_GIS_EA_Conversion_PYXIS()
        {

            base.m_category = "PYXIS OMS Tools"; //localizable text 
            base.m_caption = "PYXIS OMS Prediction Model Update";  //localizable text
            base.m_message = "PYXIS OMS Prediction Model Update";  //localizable text 
            base.m_toolTip = "Update PYXIS Prediction Model";  //localizable text 
            base.m_name = "UpdatePYXISPrediction";   //unique id, non-localizable (e.g. "MyCategory_ArcMapCommand")

            // A missing or unreadable embedded bitmap is ignored, so the command still loads, just
            // without an icon.
            try
            {
                string bitmapResourceName = "Bitmaps.PYXISSYMBOL.BMP";
                base.m_bitmap = new Bitmap(GetType(), bitmapResourceName);

            }
            catch (Exception)
            {
            }
        }

        #region Overridden Class Methods

        public override void OnCreate(object hook)
        {
            // The host may pass a hook that is not an ArcMap application; the globals are then
            // left as they were, but the settings below are still written.
            if (hook != null)
            {
                if (hook is IApplication)
                {
                    //Get the reference to the ArcMap Application
                    mdl_GIS_EA_Globals.g_pApp = (IApplication)hook;
                    mdl_GIS_EA_Globals.g_pMxDoc = (IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                }
            }

            // Appends a trailing backslash so callers can concatenate file names directly onto
            // APPDIR, e.g. "C:\Tools\" + "x.dll".
            string ThisPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) + @"\";
            // Runs on every load, so APPDIR always tracks where this assembly currently lives,
            // even after the install folder moves.
            My.Settings.Default.APPDIR = ThisPath;
            My.Settings.Default.Save();
        }

        public override void OnClick()
        {

            frm_GIS_EA_Conversion new_frm_GISEA_Conv = new frm_GIS_EA_Conversion();
            // Parents the form to the ArcMap main window so it stays on top of it. This depends on
            // OnCreate having set g_pApp; a non-IApplication hook leaves it unset.
            new_frm_GISEA_Conv.Show(new WindowWrapper((IntPtr)mdl_GIS_EA_Globals.g_pApp.hWnd));

        }

        #endregion
    }
}
