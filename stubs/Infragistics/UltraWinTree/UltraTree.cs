// Stand-in for Infragistics.Win.UltraWinTree: a TreeView whose nodes carry keys (looked up ignoring case).
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTree
{
    public class UltraTreeNode : TreeNode
    {
        public string Key
        {
            get { return Name; }
            set { Name = value; }
        }
    }

    /// <summary>The appearances of the active and selected nodes.</summary>
    public class Override
    {
        public Infragistics.Win.Appearance ActiveNodeAppearance { get; set; }
        public Infragistics.Win.Appearance SelectedNodeAppearance { get; set; }
    }

    public class UltraTree : TreeView, ISupportInitialize
    {
        public UltraTree()
        {
            HideSelection = false;
        }

        public Infragistics.Win.Appearance Appearance { get; set; }

        /// <summary>The node with the focus (the selected node).</summary>
        public UltraTreeNode ActiveNode
        {
            get { return SelectedNode as UltraTreeNode; }
            set { SelectedNode = value; }
        }

        public Color ImageTransparentColor { get; set; }
        public Override Override { get; set; } = new Override();

        public Color NodeConnectorColor
        {
            get { return LineColor; }
            set { LineColor = value; }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
