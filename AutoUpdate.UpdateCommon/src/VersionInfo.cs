/*
 * Data classes for one release: its update time, batch number, description, total size and the
 * files it touches. SerializableObject carries them as XML, and AutoUpdateFile sets each file's
 * HaveDownFlag and HaveUpdateFlag as that file is downloaded and installed.
 */
using System;
using System.Collections.Generic;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 版本信息：升级时间、说明和需要升级的文件列表
    /// </summary>
    [Serializable]
    public class VersionInfo
    {
        public DateTime UpdateTime { get; set; }
        public string BatNo { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// AutoUpdateFile.Update uses this as the overall progress total and caps the running sum
        /// of FileSize values at it.
        /// </summary>
        public long TotalFileSize { get; set; }
        /// <summary>
        /// Initialized so that a new instance has an empty list rather than null.
        /// </summary>
        public List<VersionFileInfo> UpdateFileList { get; set; } = new List<VersionFileInfo>();
    }

    /// <summary>
    /// 版本中的一个文件
    /// </summary>
    [Serializable]
    public class VersionFileInfo
    {
        public string FileName { get; set; }
        public OperateType FileOperateType { get; set; }
        /// <summary>
        /// DownFile takes the larger of this and the response's ContentLength as the per-file
        /// progress total.
        /// </summary>
        public int FileSize { get; set; }
        public DateTime UploadTime { get; set; }
        /// <summary>相对路径（发布时为文件夹，读取时含文件名）</summary>
        public string RelativePath { get; set; }
        public string Description { get; set; }
        /// <summary>文件的实际位置：发布时为源文件路径，升级服务下发时为下载地址</summary>
        public string RealPath { get; set; }
        public bool HaveDownFlag { get; set; }
        public bool HaveUpdateFlag { get; set; }
    }
}
