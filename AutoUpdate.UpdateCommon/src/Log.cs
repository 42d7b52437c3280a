/*
 * Appends timestamped lines to update.log in the application's base directory; both overloads
 * funnel into Write(string), which swallows IO and permission errors so a failed log write does
 * not break the update.
 */
using System;
using System.IO;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 升级日志：追加写入程序目录下的 update.log（升级窗口失败时提示查看此文件）
    /// </summary>
    public static class Log
    {
        public static void Write(string message)
        {
            try
            {
                File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update.log"),
                    DateTime.Now.ToString(XmlFileGetVersionInfo.timeFormat) + " " + message + Environment.NewLine);
            }
            catch (IOException) { }
            catch (UnauthorizedAccessException) { }
        }

        public static void Write(string message, Exception exc)
        {
            // Appends exc.ToString(), which includes the exception type, message and stack trace.
            Write(message + " " + exc);
        }

        public static void LogException(Exception exc)
        {
            Write(exc.ToString());
        }
    }
}
