using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ExpTreeLib;
using Xunit;

// A CheckedExpTree on a form, as the example hosts it, over a Desktop folder the test makes:
// Desktop/Alpha/{a1,a2}.
public class CheckedExpTreeTests : IDisposable
{
    private readonly string desk = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
    private readonly Form form = new Form();
    private readonly CheckedExpTree tree = new CheckedExpTree { Dock = DockStyle.Fill };

    public CheckedExpTreeTests()
    {
        Directory.CreateDirectory(Path.Combine(desk, "Alpha", "a1"));
        Directory.CreateDirectory(Path.Combine(desk, "Alpha", "a2"));
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desk);
        form.Controls.Add(tree);
    }

    public void Dispose()
    {
        form.Dispose();
        Directory.Delete(desk, true);
    }

    private string Dir(string rel) => Path.Combine(desk, rel);

    // Shows the form and returns the named node under the Desktop.
    private TreeNode Show(string name)
    {
        form.Show();
        return ((TreeView)tree.Controls[0]).Nodes[0].Nodes.Cast<TreeNode>().Single(n => n.Text == name);
    }

    [Fact]
    public void CheckedFolderIsRecordedAndItsChildrenShowCheckedWhenExpanded()
    {
        TreeNode alpha = Show("Alpha");
        tree.ExplicitNotCheckedSubDirectories.AddRange(new[] { Dir("Alpha/a1"), Dir("AlphaB") });
        alpha.Checked = true;
        alpha.Expand();
        Assert.Contains(Dir("Alpha"), tree.CheckedDirectories);
        Assert.All(alpha.Nodes.Cast<TreeNode>(), n => Assert.True(n.Checked));
        Assert.Equal(new[] { Dir("AlphaB") }, tree.ExplicitNotCheckedSubDirectories);
    }

    [Theory]
    [InlineData(true)]
    [InlineData(false)]
    public void UncheckedChildOfCheckedFolderIsAnExceptionOnlyWhenSubdirectoriesInherit(bool inherit)
    {
        tree.CheckSubDirectories = inherit;
        TreeNode alpha = Show("Alpha");
        alpha.Checked = true;
        alpha.Expand();
        alpha.Nodes[0].Checked = true;
        alpha.Nodes[0].Checked = false;
        Assert.DoesNotContain(Dir("Alpha/a1"), tree.CheckedDirectories);
        Assert.Equal(inherit, tree.ExplicitNotCheckedSubDirectories.Contains(Dir("Alpha/a1")));
    }

    [Fact]
    public void CheckingMyComputerRecordsEveryDriveAndClearsAllButUncExceptionsUntilUnchecked()
    {
        TreeNode myComputer = Show(CShItem.strMyComputer);
        tree.ExplicitNotCheckedSubDirectories.AddRange(new[] { Dir("Alpha/a1"), @"\\server\share" });
        myComputer.Checked = true;
        foreach (DriveInfo di in DriveInfo.GetDrives())
            Assert.Contains(di.RootDirectory.FullName, tree.CheckedDirectories);
        Assert.Equal(new[] { @"\\server\share" }, tree.ExplicitNotCheckedSubDirectories);
        myComputer.Checked = false;
        Assert.Empty(tree.CheckedDirectories);
    }

    [Fact]
    public void ShellOnlyItemRefusesTheCheckButTheDesktopRecordsItsFolder()
    {
        TreeNode recycleBin = Show("Recycle Bin");
        recycleBin.Checked = true;
        recycleBin.Parent.Checked = true;
        Assert.False(recycleBin.Checked);
        Assert.Contains(desk, tree.CheckedDirectories);
        Assert.DoesNotContain(tree.CheckedDirectories, d => d.Contains("::"));
    }

    [Fact]
    public void InitialFolderIsCheckedAgainWhenItsNodeIsAddedMatchedWithoutCase()
    {
        tree.InitialCheckedDirectories.Add(Dir("Alpha/a2").ToUpperInvariant());
        tree.ExplicitNotCheckedSubDirectories.Add(Dir("Alpha/A2"));
        TreeNode alpha = Show("Alpha");
        alpha.Expand();
        Assert.Equal(new[] { false, true }, alpha.Nodes.Cast<TreeNode>().Select(n => n.Checked));
        Assert.Equal(new[] { Dir("Alpha/a2") }, tree.CheckedDirectories);
        Assert.Empty(tree.ExplicitNotCheckedSubDirectories);
    }
}
