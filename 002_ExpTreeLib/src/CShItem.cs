#region

using System;
using System.Collections.Generic;
using System.IO;

#endregion

namespace ExpTreeLib
{
    /// <summary>
    /// An item of the shell's namespace, built from the file system: the Desktop at the root,
    /// "My Computer" (a shell-only item) whose children are the drives, the "Recycle Bin" (a
    /// shell-only item without children), and folders whose children are their subfolders.
    /// Shell-only items have "::" paths.
    /// </summary>
    public class CShItem
    {
        public static string strMyComputer = "My Computer";
        private const string MyComputerPath = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}";
        private const string DesktopPath = "Desktop";

        private readonly string m_Name;
        private readonly string m_Path;

        /// <summary>An item for a folder path, or a shell-only item for a "::" path.</summary>
        public CShItem(string path)
            : this(path.StartsWith("::") ? path : System.IO.Path.GetFileName(path.TrimEnd('\\', '/')), path)
        {
        }

        private CShItem(string name, string path)
        {
            m_Name = name.Length == 0 ? path : name;
            m_Path = path;
        }

        public string Path => m_Path;

        public string GetFileName() => m_Name;

        /// <summary>The Desktop, whose path is not a folder.</summary>
        public static CShItem GetDeskTop() => new CShItem("Desktop", DesktopPath);

        /// <summary>The folders under this item: My Computer, the Recycle Bin and the Desktop's
        /// folders under the Desktop, the drives under My Computer, the subfolders under a
        /// folder.</summary>
        public List<CShItem> GetDirectories()
        {
            var list = new List<CShItem>();
            if (m_Path == MyComputerPath)
            {
                foreach (DriveInfo di in DriveInfo.GetDrives())
                    list.Add(new CShItem(di.RootDirectory.FullName));
                return list;
            }

            string dir = m_Path;
            if (m_Path == DesktopPath)
            {
                list.Add(new CShItem(strMyComputer, MyComputerPath));
                list.Add(new CShItem("Recycle Bin", "::{645FF040-5081-101B-9F08-00AA002F954E}"));
                dir = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
            }

            if (dir.Contains("::") || !Directory.Exists(dir))
                return list;
            try
            {
                string[] dirs = Directory.GetDirectories(dir);
                Array.Sort(dirs, StringComparer.OrdinalIgnoreCase);
                foreach (string d in dirs)
                    list.Add(new CShItem(d));
            }
            catch (UnauthorizedAccessException)
            {
                // The shell shows a folder it may not read as empty.
            }

            return list;
        }
    }
}
