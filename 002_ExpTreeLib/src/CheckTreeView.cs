/*
 * Keeps a checkbox tree of shell items in step with the path lists of a CheckedExpTree. Checking a
 * node records its path in CheckedDirectories and drops matching entries from
 * ExplicitNotCheckedSubDirectories. Unchecking a node removes its path, and when
 * CheckSubDirectories is set it records the path as an explicit exception. Nodes whose path holds
 * "::" are refused unless they are My Computer, and the first root node stands for the desktop
 * directory. The check handlers cast the control's Parent to CheckedExpTree, while AfterAddNode
 * uses CheckedExpTree.Instance.
 */
#region

using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;

#endregion

namespace ExpTreeLib
{
    public class CheckTreeView : TreeView
    {
        [DebuggerNonUserCode]
        public CheckTreeView()
        {
            InitializeComponent();
        }

        private void InitializeComponent()
        {
            SuspendLayout();
            CheckBoxes = true;
            ResumeLayout(false);
        }

        protected override void OnBeforeCheck(TreeViewCancelEventArgs e)
        {
            // Every node's Tag must be a CShItem, or this cast throws InvalidCastException.
            CShItem csh = (CShItem)e.Node.Tag;
            string strPath = csh.Path;
            // The first root node is stored under the desktop directory path, so the lists hold a
            // real file system path for it.
            if (e.Node == e.Node.TreeView.Nodes[0])
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);

            // Virtual shell locations, whose paths contain "::", cannot be checked unless the node
            // is My Computer.
            if (strPath.Contains("::") & csh.GetFileName() != CShItem.strMyComputer)
                e.Cancel = true;
            base.OnBeforeCheck(e);
            Application.DoEvents();
        }

        protected override void OnAfterCheck(TreeViewEventArgs e)
        {
            Application.DoEvents();
            base.OnAfterCheck(e);
            CShItem csh = (CShItem)e.Node.Tag;
            string strPath = csh.Path;
            if (e.Node == e.Node.TreeView.Nodes[0])
                strPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);

            CheckedExpTree checkedExpTree = (CheckedExpTree)e.Node.TreeView.Parent;
            if (e.Node.Checked)

            {
                if (csh.GetFileName() == CShItem.strMyComputer)
                {
                    foreach (DriveInfo di in DriveInfo.GetDrives())
                    {
                        // Each drive root is added at most once, and any explicit exclusion of
                        // that root is dropped.
                        if (!checkedExpTree.CheckedDirectories.Contains(di.RootDirectory.FullName))
                            checkedExpTree.CheckedDirectories.Add(di.RootDirectory.FullName);
                        checkedExpTree.ExplicitNotCheckedSubDirectories.Remove(di.RootDirectory.FullName);
                    }
                }
                else
                {
                    if (!checkedExpTree.CheckedDirectories.Contains(strPath))
                        checkedExpTree.CheckedDirectories.Add(strPath);

                    checkedExpTree.ExplicitNotCheckedSubDirectories.Remove(strPath);
                }

                // loopTo is fixed before the loop starts, but entries are removed inside it. The
                // guard below stops i from running past the shortened list, and decrementing i
                // after RemoveAt revisits the entry that moved into slot i.
                for (int i = 0, loopTo = checkedExpTree.ExplicitNotCheckedSubDirectories.Count - 1; i <= loopTo; i++)
                {
                    if (i > checkedExpTree.ExplicitNotCheckedSubDirectories.Count - 1)
                        break;
                    // When My Computer is checked, every unchecked entry except UNC paths
                    // (starting with \\) is cleared, since all drives are now checked. Otherwise
                    // only entries under strPath are cleared, compared up to a separator, so
                    // checking C:\A leaves C:\AB.
                    if ((checkedExpTree.ExplicitNotCheckedSubDirectories[i] + Path.DirectorySeparatorChar).StartsWith(strPath.TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar) | csh.GetFileName() == CShItem.strMyComputer & !checkedExpTree.ExplicitNotCheckedSubDirectories[i].StartsWith(@"\\"))
                    {
                        checkedExpTree.ExplicitNotCheckedSubDirectories.RemoveAt(i);
                        i -= 1;
                    }
                }

                // Setting Checked on a child raises OnAfterCheck for it, so each child's path is
                // recorded by this same handler. Collapsed children are left to OnBeforeExpand.
                CheckChildNodes(e.Node);
            }
            else
            {
                // Unchecking My Computer takes back the drive roots its check recorded.
                if (csh.GetFileName() == CShItem.strMyComputer)
                    foreach (DriveInfo di in DriveInfo.GetDrives())
                        checkedExpTree.CheckedDirectories.Remove(di.RootDirectory.FullName);
                checkedExpTree.CheckedDirectories.Remove(strPath);

                // The null test short-circuits before Parent.Checked is read. An exception is only
                // recorded when the parent stays checked and subdirectories inherit its check.
                if (checkedExpTree.CheckSubDirectories & e.Node.Parent != null && e.Node.Parent.Checked)
                    checkedExpTree.ExplicitNotCheckedSubDirectories.Add(strPath);
            }
        }

        protected override void OnBeforeExpand(TreeViewCancelEventArgs e)
        {
            base.OnBeforeExpand(e);
            CheckedExpTree checkedExpTree = (CheckedExpTree)e.Node.TreeView.Parent;
            // Children inherit a checked parent's state on expansion unless their path is listed
            // as an explicit exception or is a virtual "::" location other than My Computer.
            if (checkedExpTree.CheckSubDirectories & e.Node.Checked)
            {
                for (int i = 0, loopTo = e.Node.Nodes.Count - 1; i <= loopTo; i++)
                {
                    var csh = (CShItem)e.Node.Nodes[i].Tag;
                    string strPath = csh.Path;
                    if (!checkedExpTree.ExplicitNotCheckedSubDirectories.Contains(strPath))
                        if (!strPath.Contains("::") | csh.GetFileName() == CShItem.strMyComputer)
                            e.Node.Nodes[i].Checked = true;
                }
            }
        }

        /// <summary>
        /// Lowers both sides before an ordinal compare, so matching ignores case. On a match the
        /// node is checked and its path is added to CheckedDirectories unless an equal entry
        /// already exists. Every equal entry is then removed from ExplicitNotCheckedSubDirectories.
        /// A null node does nothing.
        /// </summary>
        public void AfterAddNode(TreeNode node)
        {
            bool IsInitial = default;
            CheckedExpTree checkedExpTree = CheckedExpTree.Instance;
            if (node is object)
            {
                var csh = (CShItem)node.Tag;
                string strPath = csh.Path;
                string strLowerPath = strPath.ToLower();
                for (int i = 0, loopTo = checkedExpTree.InitialCheckedDirectories.Count - 1; i <= loopTo; i++)
                {
                    if (string.Compare(checkedExpTree.InitialCheckedDirectories[i].ToLower(), strLowerPath, StringComparison.Ordinal) == 0)
                        IsInitial = true;
                }

                if (IsInitial)
                {
                    node.Checked = true;
                    // IsInitial is reused here as the found flag for the CheckedDirectories
                    // search.
                    IsInitial = false;
                    for (int j = 0, loopTo1 = checkedExpTree.CheckedDirectories.Count - 1; j <= loopTo1; j++)
                    {
                        if (string.Compare(checkedExpTree.CheckedDirectories[j].ToLower(), strLowerPath, StringComparison.Ordinal) == 0)
                            IsInitial = true;
                    }

                    if (!IsInitial)
                        checkedExpTree.CheckedDirectories.Add(strPath);
                    for (int k = 0, loopTo2 = checkedExpTree.ExplicitNotCheckedSubDirectories.Count - 1; k <= loopTo2; k++)
                    {
                        // Same shrinking-list guard as in OnAfterCheck; decrementing k re-examines
                        // the entry that slid into slot k.
                        if (k > checkedExpTree.ExplicitNotCheckedSubDirectories.Count - 1)
                            break;
                        if (string.Compare(checkedExpTree.ExplicitNotCheckedSubDirectories[k].ToLower(), strLowerPath, StringComparison.Ordinal) == 0)
                        {
                            checkedExpTree.ExplicitNotCheckedSubDirectories.RemoveAt(k);
                            k -= 1;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Recurses only through expanded nodes, checking each child that passes the "::" rule.
        /// Children of a refused virtual node are not visited.
        /// </summary>
        private void CheckChildNodes(TreeNode node)
        {
            if (node.IsExpanded)
            {
                for (int i = 0, loopTo = node.Nodes.Count - 1; i <= loopTo; i++)
                {
                    var csh = (CShItem)node.Nodes[i].Tag;
                    string strPath = csh.Path;
                    if (!strPath.Contains("::") | csh.GetFileName() == CShItem.strMyComputer)
                    {
                        node.Nodes[i].Checked = true;
                        if (node.Nodes[i].IsExpanded)
                            CheckChildNodes(node.Nodes[i]);
                    }
                }
            }
        }
    }
}
