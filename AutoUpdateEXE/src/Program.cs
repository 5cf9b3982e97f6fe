using System;
using System.Diagnostics;

namespace AutoUpdateEXE
{
    class Program
    {
        static void Main(string[] args)
        {
            try
            {
                // args[0] is a process name without the ".exe" extension; a missing argument
                // throws IndexOutOfRangeException before anything is closed.
                Process[] closeIt = Process.GetProcessesByName(args[0]);
                try
                {
                    foreach (Process process in closeIt)
                    {
                        // Kill follows at once, so the window never gets time to close on its own;
                        // the update starts only once the process has exited and freed its files.
                        process.CloseMainWindow();
                        process.Kill();
                        process.WaitForExit();
                    }
                }
                catch (Exception e)
                {
                    throw e;
                }

                Process update = new Process();
                update.StartInfo.FileName = args[1]; //Exe to update
                update.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                update.Start(); //Start autoupdate

                // Blocks until the started executable exits, so HasExited is always true after
                // this.
                update.WaitForExit();
                if (!update.HasExited)
                {
                    if (update.Responding)
                        update.Kill();
                }
            }
            catch (Exception e)
            {
                throw e;
            }
        }
    }
}
