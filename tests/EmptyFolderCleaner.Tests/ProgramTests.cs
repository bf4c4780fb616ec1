using System;
using System.Diagnostics;
using System.IO;
using Ionic.Zip;
using Xunit;

// Each test runs EmptyFolderCleaner.exe as its users do, with its own temp folder for the log files.
public class ProgramTests : IDisposable
{
    readonly string dir = Path.Combine(Path.GetTempPath(), "efc-" + Guid.NewGuid().ToString("N"));

    public ProgramTests() { Directory.CreateDirectory(Path.Combine(dir, "tmp")); }
    public void Dispose() { Directory.Delete(dir, true); }

    string P(string name) { return Path.Combine(dir, name); }

    int Run(params string[] args)
    {
        var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EmptyFolderCleaner.exe") + "\" " + string.Join(" ", args));
        psi.UseShellExecute = false;
        psi.EnvironmentVariables["TMPDIR"] = P("tmp");
        psi.EnvironmentVariables["XDG_DATA_HOME"] = P("share");
        psi.EnvironmentVariables["MONO_IOMAP"] = "all";
        using (var p = Process.Start(psi)) { p.WaitForExit(); return p.ExitCode; }
    }

    string List(params string[] names)
    {
        foreach (string n in names) if (n != "missing") Directory.CreateDirectory(Path.Combine(P(n), "sub"));
        File.WriteAllLines(P("list.txt"), Array.ConvertAll(names, P));
        return P("list.txt");
    }

    [Fact]
    public void DeletesListedFoldersAndLogs()
    {
        Assert.Equal(1, Run(List("a", "missing", "b")));
        Assert.False(Directory.Exists(P("a")) || Directory.Exists(P("b")));
        string log = File.ReadAllText(P("tmp/temp-efc.txt"));
        Assert.Contains("|||2|||", log);
        Assert.Contains("Deleted Folders :0,1,2,", log);
        Assert.Equal("ddd", File.ReadAllText(P("tmp/temp-efc-progress.txt")));
    }

    [Fact]
    public void RecycleMovesToTrash()
    {
        Assert.Equal(1, Run(List("a"), "recycle"));
        Assert.False(Directory.Exists(P("a")));
        Assert.True(Directory.Exists(P("share/Trash/files/a/sub")));
    }

    [Fact]
    public void BackupThenUndoRestores()
    {
        Assert.Equal(1, Run(List("a", "missing", "b"), "backup", P("bk")));
        Assert.False(Directory.Exists(P("bk")) || Directory.Exists(P("a")));
        using (var zip = ZipFile.Read(P("bk.zip")))
            Assert.True(zip.ContainsEntry("0/sub/") && zip.ContainsEntry("2/sub/"));
        File.WriteAllText(P("index.xml"), "<Backup><Folder Index=\"0\">" + P("a") + "</Folder><Folder Index=\"2\">" + P("b") + "</Folder></Backup>");
        Assert.Equal(1, Run("undo", P("bk.zip"), P("index.xml"), P("restore")));
        Assert.True(Directory.Exists(P("a/sub")) && Directory.Exists(P("b/sub")));
        Assert.False(File.Exists(P("bk.zip")) || File.Exists(P("index.xml")) || Directory.Exists(P("restore")));
    }

    [Fact]
    public void UndoKeepsBackupWhenAFolderCannotGoBackAndCanBeRetried()
    {
        string list = List("a");
        File.WriteAllText(P("a/f.txt"), "kept");
        Run(list, "backup", P("bk"));
        File.WriteAllText(P("a"), "a file now stands where the folder was");
        File.WriteAllText(P("index.xml"), "<Backup><Folder Index=\"0\">" + P("a") + "</Folder></Backup>");
        Assert.Equal(0, Run("undo", P("bk.zip"), P("index.xml"), P("restore")));
        Assert.True(File.Exists(P("bk.zip")) && File.Exists(P("index.xml")) && Directory.Exists(P("restore/0")));
        Assert.Contains("Error could not Move to Directory : " + P("a"), File.ReadAllText(P("tmp/temp-efc.txt")));
        File.Delete(P("a"));
        Assert.Equal(1, Run("undo", P("bk.zip"), P("index.xml"), P("restore")));
        Assert.Equal("kept", File.ReadAllText(P("a/f.txt")));
    }

    [Fact]
    public void BackupFolderStaysWhenTheZipCannotBeWritten()
    {
        Directory.CreateDirectory(P("bk.zip"));
        Assert.Equal(0, Run(List("a"), "backup", P("bk")));
        Assert.True(Directory.Exists(P("bk/0/sub")));
        Assert.Contains("Error could not Zip Backup Folder !", File.ReadAllText(P("tmp/temp-efc.txt")));
    }

    [Fact]
    public void FailsOnMissingListOrNoArguments()
    {
        Assert.Equal(0, Run(P("nolist.txt")));
        Assert.Contains("Error occured !", File.ReadAllText(P("tmp/temp-efc.txt")));
        Assert.Equal(0, Run());
        Directory.Delete(P("tmp"), true);
        Assert.Equal(0, Run(List("a")));
    }

    [Fact]
    public void PortableWritesBesideTheProgram()
    {
        string beside = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temp-efc.txt");
        File.Delete(beside);
        Assert.Equal(1, Run(List("a"), "portable"));
        Assert.Contains("|||1|||", File.ReadAllText(beside));
        Assert.False(File.Exists(P("tmp/temp-efc.txt")));
    }
}
