/*
 * Runs as a command-line helper with two modes, chosen by the first argument: delete the folders
 * listed one per line in a text file, or undo an earlier backup. In delete mode each listed folder
 * is removed outright, sent to the Recycle Bin, or moved into a numbered backup folder that is
 * then zipped. Undo extracts that zip and moves each folder back to the path recorded in an XML
 * index. Errors are collected in the static err string and also written to a log file kept in the
 * temp folder or, with the portable argument, in the program folder. A progress file gets one
 * character per processed line, and Main returns 1 when err stays empty and 0 otherwise.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.IO;
using EmptyFolderCleaner;
using Ionic.Zip;
using System.Xml;
using System.Threading;
using Microsoft.VisualBasic.FileIO;

namespace EmptyFolderCleaner
{
    static class Program
    {
        /// <summary>
        /// Holds every error message from Main and from the unhandled-exception handlers; the exit
        /// code depends only on whether it is still empty when Main ends.
        /// </summary>
        public static string err = "";
        /// <summary>
        /// Shared log writer, opened in Main and closed both at the end of Main and in the
        /// ProcessExit handler; whichever runs first closes it and sets it to null, so the other
        /// one skips it.
        /// </summary>
        public static StreamWriter sw = null;

        [STAThread]
        static int Main(string[] args)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            // Registered before the log exists, which is why the handler checks sw for null.
            AppDomain.CurrentDomain.ProcessExit += new EventHandler(CurrentDomain_ProcessExit);
            ExceptionsHelper.AddUnhandledExceptionHandlers();

            bool bPortable = false;
            string folder = "";

            // The portable argument may appear at any position; it matches regardless of case and
            // surrounding spaces.
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i].ToLower().Trim() == "portable")
                {
                    bPortable = true;
                    break;
                }
            }

            //Stockage temporaire des fichiers de progression
            string dFiles = bPortable ? Application.StartupPath : System.IO.Path.GetTempPath();
            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            
            try
            {
                // Both files go into dFiles, and the StreamWriter constructor overwrites the files
                // of any earlier run.
                using (StreamWriter swProgress = new StreamWriter(dFiles + "\\temp-efc-progress.txt"))
                {
                    //Log général
                    sw = new StreamWriter(dFiles + "\\temp-efc.txt");
                    // With AutoFlush each write goes straight to the file, so both files hold
                    // everything written so far even before they are closed.
                    sw.AutoFlush = true;
                    swProgress.AutoFlush = true;

                    // i numbers the lines of the input list in delete mode and the index nodes in
                    // undo mode.
                    int i = 0, iDeleted = 0;
                    for(int iArg=0;iArg<args.Length;iArg++)
                    {
                        // Strips one pair of surrounding quotes, so "list.txt" in quotes becomes
                        // list.txt.
                        if(args[iArg].StartsWith("\"") && args[iArg].EndsWith("\""))
                        {
                            args[iArg] = args[iArg].Substring(1,args[iArg].Length - 2);
                        }
                    }
                    
                    // Undo mode expects, in order, the zip path, the XML index path and the folder
                    // to extract into.
                    if(args[0].ToLower() == "undo")
                    {
                        string filezip = args[1];
                        string fileindex = args[2];
                        string folderbackup = args[3];

                        using (ZipFile zip = new ZipFile(filezip))
                        {
                            // A plain file sitting at the backup path is removed so that
                            // CreateDirectory can make a folder there.
                            if (System.IO.File.Exists(folderbackup))
                                System.IO.File.Delete(folderbackup);
                            System.IO.Directory.CreateDirectory(folderbackup);

                            // A retried undo finds the files of the failed one there already.
                            zip.ExtractAll(folderbackup, ExtractExistingFileAction.OverwriteSilently);

                            XmlDocument xdocIndex = new XmlDocument();
                            xdocIndex.Load(fileindex);
                            // Each Folder element holds an original path as its text and an Index
                            // attribute naming the extracted subfolder; delete mode names these
                            // subfolders by line number.
                            XmlNodeList xnlNodes = xdocIndex.SelectNodes("//Folder");
                            int iNode=0;

                            // i and iNode both start at 0 and advance together; iNode indexes the node
                            // list.
                            for (; i < xnlNodes.Count; i++, iNode++)
                            {
                                try
                                {
                                    // For example, Index 3 with folderbackup C:\bak gives
                                    // C:\bak\3; a node without an Index attribute throws here, and
                                    // the catch below logs it.
                                    string foldermoveback = System.IO.Path.Combine(folderbackup,xnlNodes[iNode].Attributes.GetNamedItem("Index").Value);

                                    if (System.IO.Directory.Exists(foldermoveback))
                                    {
                                        // Directory.Move throws if a folder already exists at the
                                        // original path, and the catch records that as a failed
                                        // restore.
                                        DirectoryHelper.MoveDirectory(foldermoveback, xnlNodes[iNode].InnerText, true);
                                    }
                                }
                                catch (Exception ex)
                                {
                                    err = err + "Error could not Move to Directory : " + xnlNodes[iNode].InnerText + " - " + ex.Message + "\r\n";
                                    sw.WriteLine("Error could not Move to Directory : " + xnlNodes[iNode].InnerText + " - " + ex.Message + "\r\n");
                                }
                            }
                        }

                        // Backup files are removed only if no error at all was recorded, so a
                        // partial restore keeps the zip, the index and the extracted folder for
                        // another attempt.
                        if (err == string.Empty)
                        {
                            try
                            {
                                System.IO.File.Delete(filezip);
                            }
                            catch (Exception ex)
                            {
                                err = err + "Error could not Delete Backup File : " + filezip + " - " + ex.Message;
                                sw.WriteLine("Error could not Delete Backup File : " + filezip + " - " + ex.Message);
                            }

                            try
                            {
                                System.IO.File.Delete(fileindex);
                            }
                            catch (Exception ex)
                            {
                                err = err + "Error could not Delete Backup File : " + fileindex + " - " + ex.Message;
                                sw.WriteLine("Error could not Delete Backup File : " + fileindex + " - " + ex.Message);
                            }

                            try
                            {
                                System.IO.Directory.Delete(folderbackup, true);
                            }
                            catch (Exception ex)
                            {
                                err = err + "Error could not Delete Backup Directory : " + folderbackup + " - " + ex.Message;
                                sw.WriteLine("Error could not Delete Backup Directory : " + folderbackup + " - " + ex.Message);
                            }
                        }
                        

                    }

                    else
                    {

                        //check if we need to backup
                        if (args.Length >= 3 && args[1].ToLower() == "backup")
                        {
                            // Created before any move so that the numbered subfolders have a
                            // parent; folder keeps the path for zipping afterwards.
                            System.IO.Directory.CreateDirectory(args[2]);
                            folder = args[2];
                        }

                        // args[0] is a text file with one folder path per line.
                        using (StreamReader sr = new StreamReader(args[0]))
                        {
                            string line = null;

                            while ((line = sr.ReadLine()) != null)
                            {
                                try
                                {
                                    // Lines that do not name an existing folder are skipped, but
                                    // they still use up a number, a progress mark and an entry in
                                    // sb.
                                    if (System.IO.Directory.Exists(line))
                                    {
                                        if (args.Length >= 3 && args[1].ToLower() == "backup")
                                        {
                                            // Each folder moves to a subfolder named by its line
                                            // number; for example, the third line (i = 2) goes to
                                            // the backup folder's subfolder 2.
                                            Program.MoveDirectory(line, Path.Combine(args[2], i.ToString()), true);
                                        }

                                        //sinon, on supprime le répertoire
                                        else
                                        {
                                            if (args.Length >= 2 && args[1].ToLower() == "recycle")
                                            {
                                                // Sends the tree to the Recycle Bin and shows only
                                                // error dialogs.
                                                FileSystem.DeleteDirectory(line, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin);
                                            }
                                            else
                                            {
                                                // The recursive delete removes the folder together
                                                // with all its contents.
                                                System.IO.Directory.Delete(line, true);
                                            }
                                        }
                                        // iDeleted counts only folders actually removed, moved or
                                        // recycled.
                                        iDeleted++;

                                    }
                                    
                                    // Only lines whose handling threw are left out of this list.
                                    sb.Append(i.ToString() + ",");
                                }
                                catch (Exception ex)
                                {
                                    err = err + line + " - " + ex.Message + "\r\n";
                                    sw.WriteLine(line + " - " + ex.Message + "\r\n");
                                }
                                finally
                                {
                                    // Incrementing in finally keeps i equal to the line number
                                    // even when a line fails, so the backup subfolder names stay
                                    // aligned with the list.
                                    i++;
                                }

                                // Writes one character per input line, success or not, so the
                                // progress file's length equals the number of lines handled.
                                swProgress.Write("d");
                            }
                        }

                        // Writes the count between triple bars, for example |||5|||, followed by
                        // comma-separated line numbers such as 0,1,3,.
                        sw.WriteLine("|||" + iDeleted.ToString() + "|||");
                        sw.WriteLine("Deleted Folders :" + sb.ToString());

                        if (args.Length >= 3 && args[1].ToLower() == "backup")
                        {
                            bool zipped = false;
                            try
                            {
                                // A throw from the zip step leaves zipped false, which keeps the
                                // backup folder in place.
                                zipped = ZipHelper.ZipBackup(folder + ".zip", folder);

                            }
                            catch (Exception ex)
                            {
                                err = err + "Error could not Zip Backup Folder ! - " + ex.Message + "\r\n";
                                sw.WriteLine("Error could not Zip Backup Folder ! - " + ex.Message + "\r\n");
                            }

                            System.Threading.Thread.Sleep(500);

                            // The backup folder is deleted only once it is in the zip.
                            if (zipped && System.IO.Directory.Exists(folder))
                            {
                                try
                                {
                                    System.IO.Directory.Delete(folder, true);
                                }
                                catch (Exception ex)
                                {
                                    err = err + "Error could not delete Folder : " + folder + " - " + ex.Message + "\r\n";
                                    sw.WriteLine("Error could not delete Folder : " + folder + " - " + ex.Message + "\r\n");
                                }
                            }
                        }
                    }
                }

            }
            catch (Exception ex)
            {
                // Catches failures outside the per-item handlers, such as a missing argument or an
                // unreadable list file.
                err = err + "Error occured ! - " + ex.Message + "\r\n";
                // sw is still null if opening the progress file or the log threw.
                if (sw != null)
                    sw.WriteLine("Error occured ! - " + ex.Message + "\r\n");
            }
            finally
            {
                // sw is null here if the log could not be opened.
                if (sw != null)
                {
                    // Setting sw to null afterwards stops the ProcessExit handler from closing it
                    // a second time.
                    sw.Flush();
                    sw.Close();
                    sw.Dispose();
                    sw = null;
                }
            }

            //Tout est ok, on renvoie 1
            if (err == string.Empty)
                return 1;
            //Sinon, 0
            else
                return 0;
        }

        /// <summary>
        /// Closes the log at process exit if Main has not already done so.
        /// </summary>
        static void CurrentDomain_ProcessExit(object sender, EventArgs e)
        {
            if (sw != null)
            {
                sw.Flush();
                sw.Close();
                sw.Dispose();
                sw = null;
            }
        }

        /// <summary>
        /// Follows the same logic as DirectoryHelper.MoveDirectory but uses Program's own
        /// CopyDirectory; delete mode calls this one, while undo calls DirectoryHelper's.
        /// </summary>
        public static void MoveDirectory(string strSourceDir, string strDestDir, bool bDelSource)
        {
            if (Directory.Exists(strSourceDir))
            {
                // Same-root paths use a rename when the source goes; otherwise copy, then delete.
                if (bDelSource && Directory.GetDirectoryRoot(strSourceDir) == Directory.GetDirectoryRoot(strDestDir))
                {
                    Directory.Move(strSourceDir, strDestDir);
                }
                else
                {
                    try
                    {
                        CopyDirectory(new DirectoryInfo(strSourceDir), new DirectoryInfo(strDestDir));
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
        /// Copies the files of each level before descending into its subfolders; an existing
        /// destination folder is reused, but a file already there makes CopyTo throw, which stops
        /// the copy before the source is deleted.
        /// </summary>
        private static void CopyDirectory(DirectoryInfo diSourceDir, DirectoryInfo diDestDir)
        {
            if (!diDestDir.Exists)
            {
                diDestDir.Create();
            }

            // get files
            FileInfo[] files = diSourceDir.GetFiles();
            foreach (FileInfo file in files)
            {
                file.CopyTo(System.IO.Path.Combine(diDestDir.FullName, file.Name));
            }

            // copy directories recursively
            DirectoryInfo[] dirs = diSourceDir.GetDirectories();
            foreach (DirectoryInfo dir in dirs)
            {
                Program.CopyDirectory(dir, new DirectoryInfo(System.IO.Path.Combine(diDestDir.FullName, dir.Name)));
            }
        }
    }
}
