/*
 * Lets the user pick line layers in a checkable tree, then selects in each picked layer every
 * network edge feature whose flow direction is indeterminate or uninitialized. Loading the form
 * fills the tree with one root node over the line layer names. Check changes pass between the root
 * and its children, and the button is enabled only while at least one child is checked. The click
 * handler reads the checked names and walks all features of each layer. For each edge it gets the
 * element ID through the complex or simple helper, asks the utility network for that edge's flow
 * direction and adds matching features to the layer's selection.
 */
using System;
using System.Windows.Forms;
using ESRI.ArcGIS.ArcMapUI;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Display;
using ESRI.ArcGIS.Geometry;
using ESRI.ArcGIS.EditorExt;
using ESRI.ArcGIS.esriSystem;
using ESRI.ArcGIS.Editor;
using SYBELIA;
namespace SYBELIA
{
    [DesignerGenerated]
    public partial class frm_FlowCheck : Form
    {
        // Methods
        public frm_FlowCheck()
        {
            // The EID helpers set this flag and the click handler resets it; it starts false
            // before the controls are built.
            this.mIsError = false;
            this.InitializeComponent();
        }

        /// <summary>
        /// Names of the layers checked at the last click, in tree order.
        /// </summary>
        private string[] mLineArray;

        /// <summary>
        /// Class IDs for mLineArray; only element 0 is read, and the click stops when it is 0.
        /// </summary>
        private long[] mLineClassIDArray;

        /// <summary>
        /// Set true by HandleComplexFlipError or HandleSimpleFlipError when their lookup throws;
        /// the click handler clears it after each call, so it never carries over to the next
        /// feature.
        /// </summary>
        private bool mIsError = false;

        private void BtnFlowCheck_Click(object sender, EventArgs e)
        {
            try 
            {
                // Each match below is added with esriSelectionResultAdd, so clearing first leaves
                // only this run's results selected.
                mdl_GIS_EA_Globals.ClearSelection();
                this.mLineArray = this.GetCheckedLineLayers();
                this.mLineClassIDArray = mdl_GIS_EA_Globals.GetClassIDsGivenLayerNames(this.mLineArray);
                IFeatureLayer lyr;
                IFeatureClass fc;
                IFeatureCursor fcur;
                IFeature feat;
                INetworkFeature netFeature;
                IGeometricNetwork netGeometricNetwork;
                IUtilityNetwork2 netUtilityNetwork;
                long lEID;
                IFeatureSelection pSelect;
                IQueryFilter qf;
                string whereClause;

                // A zero first class ID ends the run with nothing selected; the finally block
                // still shows "Done".
                if (this.mLineClassIDArray[0] == 0L)
                {
                    return;
                }
                for (int index = 0; index <= (this.mLineArray.Length - 1); index++)
                {
                    lyr = mdl_GIS_EA_Globals.GetFeatureLayer(this.mLineArray[index]);
                    fc = lyr.FeatureClass;
                    // A null filter returns every feature; non-edge features are skipped below.
                    fcur = fc.Search(null, false);
                    feat = fcur.NextFeature();
                    pSelect = (IFeatureSelection)lyr;
                    qf = null;
                    while (feat != null)
                    {
                        if (feat is IEdgeFeature)
                        {
                            netFeature = (INetworkFeature)feat;
                            netGeometricNetwork = netFeature.GeometricNetwork;
                            netUtilityNetwork = (IUtilityNetwork2)netGeometricNetwork.Network;
                            // -1101 means no element ID. It stays when the feature is neither
                            // complex nor simple, or when a helper fails, and the feature is then
                            // skipped.
                            lEID = -1101L;
                            if (netFeature is IComplexNetworkFeature)
                            {
                                lEID = this.HandleComplexFlipError(netFeature);
                                if (this.mIsError)
                                {
                                    this.mIsError = false;
                                }
                            }
                            else if (netFeature is ISimpleEdgeFeature)
                            {
                                lEID = this.HandleSimpleFlipError(netFeature);
                                if (this.mIsError)
                                {
                                    this.mIsError = false;
                                }
                            }
                            if (lEID != -1101L)
                            {
                                // Only edges with no determined flow direction are selected; an
                                // edge with a set direction is left alone.
                                if ((netUtilityNetwork.GetFlowDirection((int)lEID) == esriFlowDirection.esriFDIndeterminate) || (netUtilityNetwork.GetFlowDirection((int)lEID) == esriFlowDirection.esriFDUninitialized))
                                {
                                    // The clause matches one row by object ID, e.g. OID field
                                    // OBJECTID and OID 42 give "OBJECTID = 42".
                                    whereClause = Conversions.ToString(fc.OIDFieldName) + Conversions.ToString(" = ") + Conversions.ToString(feat.OID);
                                    qf = new QueryFilterClass();
                                    qf.WhereClause = whereClause;
                                    // Add mode builds up matches across features and layers; the
                                    // final true asks for just one feature, which fits a clause on
                                    // a single OID.
                                    pSelect.SelectFeatures(qf, esriSelectionResultEnum.esriSelectionResultAdd, true);
                                }
                            }
                        }
                        feat = fcur.NextFeature();
                    }
                }
            }
            catch (Exception ex)
            {
                // A failure part way leaves the selection incomplete, so it is told before "Done".
                System.Windows.Forms.MessageBox.Show("Error: Flow Check " + ex.Message);
            }
            finally
            {
                // This runs after a normal finish, an early return or an error.
                System.Windows.Forms.MessageBox.Show("Done");
            }
        }

        /// <summary>
        /// Sets every descendant to the given state by recursing into any node that has children.
        /// Each assignment raises AfterCheck with an Unknown action, which TreeViewLine_AfterCheck
        /// ignores, so this recursion has to reach every level itself.
        /// </summary>
        private void CheckAllChildNodes(TreeNode treeNode, bool nodeChecked)
        {
            foreach (TreeNode node in treeNode.Nodes)
            {
                node.Checked = nodeChecked;
                if (node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(node, nodeChecked);
                }
            }
        }

        /// <summary>
        /// Builds a two-level tree: a single "ALL LINE LAYERS" root whose children are the line
        /// layer names in the order returned. Any exception is reported with a fixed message.
        /// </summary>
        private void FillTreeViewLine()
        {

            try 
            {
                string[] layerNames = mdl_GIS_EA_Globals.GetLineLayerNames();
                mdl_GIS_EA_Globals.ClearSelection();
                // An empty first name is taken to mean there are no line layers, and the user is
                // told instead of building the tree.
                if (!(layerNames[0] == ""))
                {
                    int dimension = layerNames.Length;
                    this.TreeViewLine.Nodes.Clear();
                    this.TreeViewLine.CheckBoxes = true;
                    // BeginUpdate holds back redrawing until EndUpdate while the nodes are added.
                    this.TreeViewLine.BeginUpdate();
                    this.TreeViewLine.Nodes.Add(new TreeNode("ALL LINE LAYERS"));
                    for (int index = 0; index <= (dimension - 1); index++)
                    {
                        this.TreeViewLine.Nodes[0].Nodes.Add(new TreeNode(layerNames[index]));
                    }
                    // Expanding shows every layer name without the user opening the root.
                    this.TreeViewLine.ExpandAll();
                    this.TreeViewLine.EndUpdate();
                }
                else
                {
                    this.NoLineLayersFound();
                }
            }
            catch(Exception ex)
            {
                MessageBox.Show("Error: FillTreeViewLine");
            }
        }

        private void frm_FlowCheck_Load(object sender, EventArgs e)
        {
            this.FillTreeViewLine();
        }

        /// <summary>
        /// Finds the edge element of a complex edge feature at its start point. Returns -1101 and
        /// sets mIsError when the cast, the geometry or the lookup throws.
        /// </summary>
        private long HandleComplexFlipError(INetworkFeature NetFeature)
        {
            IPoint testPoint =null;
            long currentEID = -1101L;
            IComplexNetworkFeature CNetFeature;
            this.mIsError = false;
            try
            {
                CNetFeature = (IComplexNetworkFeature)NetFeature;
                // The edge element is looked up at the line's start point, as FlipLines does.
                testPoint = ((IPolyline)((IFeature)NetFeature).ShapeCopy).FromPoint;
                currentEID = CNetFeature.FindEdgeEID(testPoint);
            }
            catch(Exception ex)
            {
                this.mIsError = true;
            }
            return currentEID;
        }

        /// <summary>
        /// Reads the element ID of a simple edge feature directly; returns -1101 with mIsError set
        /// when the cast or read throws.
        /// </summary>
        private long HandleSimpleFlipError(INetworkFeature NetFeature)
        {
            long currentEID = -1101L;
            ISimpleEdgeFeature simpleFeature;
            this.mIsError = false;
            try
            {
                simpleFeature = (ISimpleEdgeFeature)NetFeature;
                currentEID = simpleFeature.EID;
            }
            catch(Exception ex)
            {
                this.mIsError = true;
            }
            return currentEID;
        }

        /// <summary>
        /// Collects the text of the root's checked children in tree order; e.g. children A, B, C
        /// with A and C checked give {"A", "C"}, and none checked gives an empty array. The root
        /// node must already exist.
        /// </summary>
        private string[] GetCheckedLineLayers()
        {
            string[] lineArray = new string[0];
            int index = 0;
            for (int jndex = 0; jndex <= (this.TreeViewLine.Nodes[0].Nodes.Count - 1); jndex++)
            {
                if (this.TreeViewLine.Nodes[0].Nodes[jndex].Checked)
                {
                    // The array grows by one slot per checked node.
                    Array.Resize(ref lineArray, index + 1);
                    lineArray[index] = this.TreeViewLine.Nodes[0].Nodes[jndex].Text;
                    index++;
                }
            }
            Array.Resize(ref lineArray, index);
            return lineArray;
        }

        private void NoLineLayersFound()
        {
            Interaction.MsgBox("No Line Layers were found.", MsgBoxStyle.OkOnly, "No Feature Layers");
        }

        private void TreeViewLine_AfterCheck(object sender, TreeViewEventArgs e)
        {
            // Checks set by code (CheckAllChildNodes, UnCheckParentNode) arrive with an Unknown
            // action and are ignored, so only user clicks propagate and the handlers don't set
            // each other off.
            if (e.Action != TreeViewAction.Unknown)
            {
                if (e.Node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else if (!((e.Node.Nodes.Count == 0) ? e.Node.Checked : true))
                {
                    UnCheckParentNode(e.Node);
                }
                // The button is enabled exactly when at least one layer is checked.
                string[] itemArray = this.GetCheckedLineLayers();
                if (itemArray.Length > 0)
                {
                    this.BtnFlowCheck.Enabled = true;
                }
                else
                {
                    this.BtnFlowCheck.Enabled = false;
                }
            }
        }

        /// <summary>
        /// The node passed in must have a parent, which holds for the layer nodes under the root.
        /// </summary>
        private void UnCheckParentNode(TreeNode treeNode)
        {
            TreeNode parentNode = treeNode.Parent;
            // This change arrives with an Unknown action, so the other children keep their checks.
            parentNode.Checked = false;
        }
    }
}
