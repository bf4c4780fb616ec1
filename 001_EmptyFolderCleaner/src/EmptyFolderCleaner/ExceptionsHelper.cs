/*
 * Registers handlers for exceptions that reach the top of a thread; each handler appends the
 * message to Program.err and to the Program.sw log, so Main's final empty check on err fails.
 */
using System;
using System.Threading;
using System.Windows.Forms;

namespace EmptyFolderCleaner
{
    class ExceptionsHelper
    {
        public static void AddUnhandledExceptionHandlers()
        {
            // Catch nonUI thread exceptions
            AppDomain.CurrentDomain.UnhandledException += new UnhandledExceptionEventHandler(myExceptionHandler);

            // Catch UI threads exceptions
            Application.ThreadException += new ThreadExceptionEventHandler(myThreadExceptionHandler);

        }

        static void myExceptionHandler(object sender, UnhandledExceptionEventArgs e)
        {
            Exception ex = (Exception)e.ExceptionObject;

            Program.err = Program.err + ex.Message + "\r\n";
            Program.sw.WriteLine(ex.Message + "\r\n");
        }

        static void myThreadExceptionHandler(object sender, ThreadExceptionEventArgs e)
        {
            // Application.ThreadException is raised for exceptions on Windows Forms message-loop
            // threads.
            Program.err = Program.err + e.Exception.Message + "\r\n";
            Program.sw.WriteLine(e.Exception.Message + "\r\n");
        }
    }
}
