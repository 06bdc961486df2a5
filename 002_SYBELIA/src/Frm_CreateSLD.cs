/*
 * Holds the form's private state fields and releases its designer-created components when the form
 * is disposed.
 */
using Microsoft.VisualBasic;
using System.Diagnostics;
using System.Windows.Forms;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.NetworkAnalysis;
using ESRI.ArcGIS.Geometry;

namespace SYBELIA
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public partial class Frm_CreateSLD : Form
    {
        private string mMapLayer;
        private bool mLayerFlag;
        private int mCurrentPage;
        private int mGroupCount;
        private string mLoadGroup1;
        private string mLoadGroup2;
        private string mLoadGroup3;
        private string mLoadGroup4;

        [global::System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // Components are released only on an explicit dispose, not from a finalizer, and
                // only if any were created.
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                // Sits in finally so the base form is still disposed even if releasing the
                // components throws.
                base.Dispose(disposing);
            }
        }
    }
}
