/*
 * Path helpers: resolve the folder that contains a file, and create a folder under a base path
 * named after an update time in the yyyyMMddHHmmss format.
 */
using System;
using System.IO;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 路径与版本文件夹
    /// </summary>
    public static class PathAndFolder
    {
        public const string FolderFormat = "yyyyMMddHHmmss";

        public static string GetParentDirectory(string fileName)
        {
            return Path.GetDirectoryName(Path.GetFullPath(fileName));
        }

        /// <summary>
        /// 在 basePath 下建立以升级时间命名的版本文件夹，返回其路径
        /// </summary>
        public static string CreateNewVersionFold(string basePath, DateTime updateTime)
        {
            // Two times within the same second give the same name; CreateDirectory leaves an
            // existing folder in place, so that path is simply reused.
            string path = Path.Combine(basePath, updateTime.ToString(FolderFormat));
            Directory.CreateDirectory(path);
            return path;
        }
    }
}
