using System;
using System.Diagnostics;
using System.IO;

namespace PelnoBex.BaseServices.ExceptionHandler
{
    /// <summary>
    /// Records an exception in the trace and in the log file under the local application data
    /// folder. Callers go on after it, so nothing here throws.
    /// </summary>
    public static class ExceptionLogger
    {
        public static void PublishCATException(Exception ex)
        {
            try
            {
                string entry = DateTime.Now.ToString("s") + " " + ex;
                Trace.WriteLine(entry);
                string folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PelnoBex");
                Directory.CreateDirectory(folder);
                File.AppendAllText(Path.Combine(folder, "CATExceptions.log"), entry + Environment.NewLine);
            }
            catch
            {
                // A log that can't be written must not break the caller.
            }
        }
    }
}
