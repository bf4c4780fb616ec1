// Shows a CheckedExpTree with the folders named on the command line checked; prints what is
// checked, and the folders unchecked under checked ones, when the window closes.
using System;
using System.Windows.Forms;
using ExpTreeLib;

static class Program
{
    [STAThread]
    static void Main(string[] args)
    {
        var tree = new CheckedExpTree { Dock = DockStyle.Fill };
        tree.InitialCheckedDirectories.AddRange(args);
        var form = new Form { Text = "CheckedExpTree", Width = 400, Height = 500 };
        form.Controls.Add(tree);
        form.FormClosed += (s, e) =>
        {
            foreach (string d in tree.CheckedDirectories)
                Console.WriteLine("checked: " + d);
            foreach (string d in tree.ExplicitNotCheckedSubDirectories)
                Console.WriteLine("not checked: " + d);
        };
        Application.Run(form);
    }
}
