/*
 * Moves or copies a directory tree. MoveDirectory either renames the tree in one step or hands it
 * to CopyDirectory, which recreates the destination and copies it level by level, and then removes
 * the source when asked. A source that does not exist makes MoveDirectory do nothing.
 */
using System;
using System.IO;

namespace EmptyFolderCleaner
{
    class DirectoryHelper
    {
        public static void MoveDirectory(string strSourceDir, string strDestDir, bool bDelSource)
        {
            if (Directory.Exists(strSourceDir))
            {
                // Directory.Move cannot cross volumes and does not keep the source, so a different
                // root or a kept source falls back to copy, then delete.
                if (bDelSource && Directory.GetDirectoryRoot(strSourceDir) == Directory.GetDirectoryRoot(strDestDir))
                {
                    Directory.Move(strSourceDir, strDestDir);
                }
                else
                {
                    try
                    {
                        DirectoryHelper.CopyDirectory(new DirectoryInfo(strSourceDir), new DirectoryInfo(strDestDir));
                        if (bDelSource)
                            Directory.Delete(strSourceDir, true);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
        }

        /// <summary>
        /// Copies each file of this level into the destination, then calls itself on each
        /// subdirectory with a destination path built from that subdirectory's name; CopyTo without
        /// overwrite throws if a file of the same name already exists.
        /// </summary>
        public static void CopyDirectory(DirectoryInfo diSourceDir, DirectoryInfo diDestDir)
        {
            if (!diDestDir.Exists)
            {
                diDestDir.Create();
            }

            // get files
            FileInfo[] files = diSourceDir.GetFiles();
            foreach (FileInfo file in files)
            {
                file.CopyTo(Path.Combine(diDestDir.FullName, file.Name));
            }

            // copy directories recursively
            DirectoryInfo[] dirs = diSourceDir.GetDirectories();
            foreach (DirectoryInfo dir in dirs)
            {
                DirectoryHelper.CopyDirectory(dir, new DirectoryInfo(Path.Combine(diDestDir.FullName, dir.Name)));
            }
        }
    }
}
