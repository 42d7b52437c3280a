/*
 * Event argument types for AutoUpdateFile. Download events carry an update-list index, a file name
 * and done/total byte counts; install events carry only the index and name. An index of -1 with no
 * name marks events about the whole batch.
 */
using System;

namespace ClientForm
{
    /// <summary>
    /// 下载事件参数
    /// </summary>
    public class DownFileEventArgs : EventArgs
    {
    }

    /// <summary>
    /// 下载进度事件参数：Index 为升级列表中的序号，UpdateSize/TotleSize 为已完成/总字节数
    /// </summary>
    public class DownFileChangedEventArgs : DownFileEventArgs
    {
        /// <summary>
        /// Counts are bytes: DownloadingProgressChanged passes counts for one file, while
        /// StartDownFile and FinishDownFile pass counts for the whole batch.
        /// </summary>
        public DownFileChangedEventArgs(int index, string updateFileName, long updateSize, long totleSize)
        {
            Index = index;
            UpdateFileName = updateFileName;
            UpdateSize = updateSize;
            TotleSize = totleSize;
        }

        public int Index { get; private set; }
        public string UpdateFileName { get; private set; }
        public long UpdateSize { get; private set; }
        public long TotleSize { get; private set; }
    }

    /// <summary>
    /// 安装（更新）事件参数
    /// </summary>
    public class UpdateFileEventArgs : EventArgs
    {
        public UpdateFileEventArgs(int index, string updateFileName)
        {
            Index = index;
            UpdateFileName = updateFileName;
        }

        public int Index { get; private set; }
        public string UpdateFileName { get; private set; }
    }
}
