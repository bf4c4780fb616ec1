#region

using System;
using System.Collections.Generic;
using System.Windows.Forms;

#endregion

namespace ExpTreeLib
{
    /// <summary>
    /// A tree of the shell's folders with check boxes: the Desktop at the root, My Computer and
    /// the Desktop's folders under it. A node's children are added when it is first expanded.
    /// </summary>
    public class CheckedExpTree : UserControl
    {
        /// <summary>The tree that CheckTreeView.AfterAddNode works for.</summary>
        public static CheckedExpTree Instance;

        public List<string> CheckedDirectories = new List<string>();
        public List<string> ExplicitNotCheckedSubDirectories = new List<string>();
        public List<string> InitialCheckedDirectories = new List<string>();

        /// <summary>Whether the folders under a checked folder are checked too.</summary>
        public bool CheckSubDirectories = true;

        private readonly CheckTreeView tv = new CheckTreeView();

        public CheckedExpTree()
        {
            Instance = this;
            tv.Dock = DockStyle.Fill;
            tv.BeforeExpand += (sender, e) => AddChildren(e.Node);
            Controls.Add(tv);
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            if (tv.Nodes.Count == 0)
                AddNode(tv.Nodes, CShItem.GetDeskTop()).Expand();
        }

        private TreeNode AddNode(TreeNodeCollection nodes, CShItem item)
        {
            var node = new TreeNode(item.GetFileName()) { Tag = item };
            nodes.Add(node);
            // A placeholder without a Tag stands for the children until the node is expanded.
            node.Nodes.Add(new TreeNode());
            tv.AfterAddNode(node);
            return node;
        }

        private void AddChildren(TreeNode node)
        {
            if (node.Nodes.Count != 1 || node.Nodes[0].Tag != null)
                return;
            node.Nodes.Clear();
            foreach (CShItem child in ((CShItem)node.Tag).GetDirectories())
                AddNode(node.Nodes, child);
        }
    }
}
