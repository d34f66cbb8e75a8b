// Stands in for the grouping tree view sample control (namespace Microsoft.MSDN.Samples.UserControls),
// which is not to be had here. Only the event argument types that the handlers of
// FENROLOR.Überweisungs_Datenbank name, with the members they read.
using System;
using System.Windows.Forms;

namespace Microsoft.MSDN.Samples.UserControls
{
    /// <summary>A node of the grouping tree: the group it heads and the value it is grouped by.</summary>
    public class GroupTreeNode : TreeNode
    {
        public object Group { get; set; }
        public object GroupBy { get; set; }
    }

    /// <summary>Raised after a group node is selected.</summary>
    public class groupTreeViewEventArgs : EventArgs
    {
        public groupTreeViewEventArgs(GroupTreeNode node) { Node = node; }
        public GroupTreeNode Node { get; }
    }

    /// <summary>Raised after a leaf node is selected.</summary>
    public class leafTreeViewEventArgs : EventArgs
    {
        public leafTreeViewEventArgs(TreeNode node) { Node = node; }
        public TreeNode Node { get; }
    }
}
