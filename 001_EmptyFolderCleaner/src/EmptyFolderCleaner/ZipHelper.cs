/*
 * Writes the whole backup folder into a zip file and returns true once it is saved; a failure
 * throws instead of returning false.
 */
using Ionic.Zip;

namespace EmptyFolderCleaner
{
    class ZipHelper
    {
        public static bool ZipBackup(string zipfile, string folder)
        {
            using (ZipFile zip = new ZipFile(zipfile))
            {
                zip.UseUnicodeAsNecessary = true;
                zip.AddDirectory(folder);
                zip.Save();
            }

            return true;
        }
    }
}
