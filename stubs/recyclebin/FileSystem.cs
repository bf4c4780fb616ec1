// Stand-in, not the project's own code: Mono's Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory
// deletes a folder for good when it is asked for the recycle bin. Built into EmptyFolderCleaner, this
// class takes that one call: with RecycleOption.SendToRecycleBin off Windows it moves the folder into the
// user's freedesktop.org trash ($XDG_DATA_HOME/Trash, else ~/.local/share/Trash) with its .trashinfo;
// every other call goes on to the real member.
using System;
using System.IO;
using Microsoft.VisualBasic.FileIO;

namespace EmptyFolderCleaner
{
    static class FileSystem
    {
        public static void DeleteDirectory(string directory, UIOption showUI, RecycleOption recycle)
        {
            if (recycle != RecycleOption.SendToRecycleBin || Path.DirectorySeparatorChar == '\\')
            {
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory(directory, showUI, recycle);
                return;
            }
            string data = Environment.GetEnvironmentVariable("XDG_DATA_HOME");
            if (string.IsNullOrEmpty(data))
                data = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "share");
            string trash = Path.Combine(data, "Trash");
            Directory.CreateDirectory(Path.Combine(trash, "files"));
            Directory.CreateDirectory(Path.Combine(trash, "info"));
            string full = Path.GetFullPath(directory).TrimEnd('/');
            string name = Path.GetFileName(full);
            for (int n = 2; Directory.Exists(Path.Combine(trash, "files", name)) || File.Exists(Path.Combine(trash, "info", name + ".trashinfo")); n++)
                name = Path.GetFileName(full) + "." + n;
            File.WriteAllText(Path.Combine(trash, "info", name + ".trashinfo"),
                "[Trash Info]\nPath=" + Uri.EscapeUriString(full) + "\nDeletionDate=" + DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss") + "\n");
            DirectoryHelper.MoveDirectory(full, Path.Combine(trash, "files", name), true);
        }
    }
}
