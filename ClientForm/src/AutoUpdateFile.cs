/*
 * Drives the client side of an update. Each file of a VersionInfo is first downloaded into
 * UpdateTemp/down beside the main program, then copied into the program folder; any file it
 * replaces is first backed up under UpdateTemp/backup, and those backups are restored in reverse
 * order if a step fails. Installing is refused while a process of the main program is found.
 * Progress is reported through events, with index -1 marking whole-batch events. Downloading must
 * come before installing, because InstallFiles requires HaveDownFlag, and IsCancel can be set from
 * another thread to stop a download.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Net;
using AutoUpdate.UpdateCommon;

namespace ClientForm
{
    /// <summary>
    /// 升级引擎：检查、下载升级文件，安装到主程序目录；安装失败时恢复原文件；主程序运行时不安装
    /// </summary>
    public class AutoUpdateFile
    {
        public delegate void DownFileChangedEventHandler(object sender, DownFileChangedEventArgs e);
        public delegate void UpdateFileEventHandler(object sender, UpdateFileEventArgs e);

        public event DownFileChangedEventHandler StartDownLoad;
        public event DownFileChangedEventHandler FinishDownLoad;
        public event DownFileChangedEventHandler StartDownFile;
        public event DownFileChangedEventHandler DownloadingProgressChanged;
        public event DownFileChangedEventHandler FinishDownFile;
        public event DownFileChangedEventHandler FinishRollBackFile;
        public event UpdateFileEventHandler StartUpdate;
        public event UpdateFileEventHandler FinishUpdate;
        public event UpdateFileEventHandler StartUpdateFile;
        public event UpdateFileEventHandler FinishUpdateFile;
        public event UpdateFileEventHandler StartRollBack;
        public event UpdateFileEventHandler FinishRollBack;

        /// <summary>取消下载</summary>
        public volatile bool IsCancel = false;

        private readonly string entryAssemblyPath;
        private readonly string appDir;
        /// <summary>
        /// Everything under UpdateTemp is scratch space, and a successful full Install deletes this
        /// whole folder.
        /// </summary>
        private readonly string workDir;
        private readonly string downDir;
        /// <summary>
        /// Emptied at the start of each InstallFiles call, so it holds only backups from the
        /// current install attempt.
        /// </summary>
        private readonly string backupDir;

        /// <param name="entryAssemblyPath">主程序路径，升级文件安装到它所在的目录</param>
        public AutoUpdateFile(string entryAssemblyPath)
        {
            // Backslashes become the platform separator, so a Windows-style path still splits into
            // folders where the separator is '/'.
            this.entryAssemblyPath = entryAssemblyPath.Replace('\\', Path.DirectorySeparatorChar);
            appDir = Path.GetDirectoryName(Path.GetFullPath(this.entryAssemblyPath));
            workDir = Path.Combine(appDir, "UpdateTemp");
            downDir = Path.Combine(workDir, "down");
            backupDir = Path.Combine(workDir, "backup");
        }

        /// <summary>
        /// The check itself is left to the supplied handler; this class makes no call of its own
        /// for it.
        /// </summary>
        public bool CheckShouldUpdate(DateTime time, string xmlName, ShouldUpdateHandler shouldUpdate)
        {
            return shouldUpdate(time, xmlName);
        }

        public VersionInfo GetUpdateInfo(DateTime time, GetUpdateInfoHandler getUpdateInfo)
        {
            return getUpdateInfo(time);
        }

        #region 下载
        /// <summary>
        /// 下载全部升级文件
        /// </summary>
        public void Update(VersionInfo info)
        {
            // TotalFileSize is used as given and is not recomputed from the file list.
            long total = info.TotalFileSize;
            long done = 0;
            Raise(StartDownLoad, new DownFileChangedEventArgs(-1, null, 0, total));
            try
            {
                // IsCancel is checked before each file, and DownFile also checks it after each
                // buffer it reads.
                for (int i = 0; i < info.UpdateFileList.Count && !IsCancel; i++)
                {
                    DownFile(info.UpdateFileList[i], i, done, total);
                    // The running total is capped at total: sizes 600 and 600 with TotalFileSize
                    // 1000 give done 600 and then 1000, not 1200.
                    done = Math.Min(total, done + info.UpdateFileList[i].FileSize);
                }
            }
            catch (Exception exc)
            {
                Log.Write("下载升级文件出错。", exc);
                // A download failure reports an empty rollback through Fail; no program file has
                // been changed yet, and files already downloaded stay in the down folder.
                Fail();
                return;
            }
            // A cancelled download raises neither FinishDownLoad nor the rollback events.
            if (!IsCancel)
                Raise(FinishDownLoad, new DownFileChangedEventArgs(-1, null, total, total));
        }

        /// <summary>
        /// 下载单个升级文件
        /// </summary>
        public void UpdateSingle(VersionFileInfo info, int index)
        {
            try
            {
                // Progress here is counted for this one file, so done starts at 0 and total is its
                // FileSize.
                DownFile(info, index, 0, info.FileSize);
            }
            catch (Exception exc)
            {
                Log.Write("下载升级文件出错：" + info.FileName, exc);
                Fail();
            }
        }

        private void DownFile(VersionFileInfo info, int index, long done, long total)
        {
            Raise(StartDownFile, new DownFileChangedEventArgs(index, info.FileName, done, total));
            // Files with operate type Del need no download but are still flagged as downloaded, so
            // that InstallFiles accepts them.
            if (info.FileOperateType != OperateType.Del)
            {
                // Inside throws if RelativePath would leave the down folder, and the catch in
                // Update or UpdateSingle then calls Fail.
                string target = Inside(downDir, info.RelativePath);
                Directory.CreateDirectory(Path.GetDirectoryName(target));
                WebRequest request = WebRequest.Create(info.RealPath);
                using (WebResponse response = request.GetResponse())
                using (Stream source = response.GetResponseStream())
                using (FileStream file = File.Create(target))
                {
                    // The per-file total is the larger of FileSize and ContentLength, but at least
                    // 1; ContentLength is -1 when unknown, so FileSize 0 with no length gives 1
                    // and avoids a zero total.
                    long size = Math.Max(1, Math.Max(info.FileSize, response.ContentLength));
                    long read = 0;
                    byte[] buffer = new byte[8192];
                    int count;
                    while ((count = source.Read(buffer, 0, buffer.Length)) > 0)
                    {
                        // On cancel the method returns at once: the using blocks close the partial
                        // file, HaveDownFlag stays false and FinishDownFile is not raised.
                        if (IsCancel)
                            return;
                        file.Write(buffer, 0, count);
                        read += count;
                        // read is clamped to size in the event, because the stream may deliver
                        // more bytes than either declared size.
                        Raise(DownloadingProgressChanged, new DownFileChangedEventArgs(index, info.FileName, Math.Min(read, size), size));
                    }
                }
            }
            info.HaveDownFlag = true;
            // Reports the position within the batch: done plus this file's FileSize, capped at
            // total.
            Raise(FinishDownFile, new DownFileChangedEventArgs(index, info.FileName, Math.Min(total, done + info.FileSize), total));
        }
        #endregion

        #region 安装
        /// <summary>
        /// 安装全部已下载的文件，失败时恢复已替换的文件
        /// </summary>
        public bool Install(VersionInfo info)
        {
            // This check comes before any file is changed; if the program is running, nothing is
            // installed and listeners see an empty rollback.
            if (IsMainAppRunning())
            {
                Fail();
                return false;
            }
            Raise(StartUpdate, new UpdateFileEventArgs(-1, null));
            // indexes maps each position in the file list to its index in the update list, which
            // for a full install is the same number.
            List<int> indexes = new List<int>();
            for (int i = 0; i < info.UpdateFileList.Count; i++)
                indexes.Add(i);
            if (!InstallFiles(info.UpdateFileList, indexes, true))
                return false;
            Raise(FinishUpdate, new UpdateFileEventArgs(-1, null));
            return true;
        }

        /// <summary>
        /// 安装单个已下载的文件，失败时恢复该文件
        /// </summary>
        public bool InstallSingle(VersionFileInfo info, int index)
        {
            if (IsMainAppRunning())
            {
                Raise(FinishRollBackFile, new DownFileChangedEventArgs(index, info.FileName, info.FileSize, info.FileSize));
                return false;
            }
            // A single-file install passes all = false, so no whole-batch rollback events are
            // raised and success deletes only this file's download.
            return InstallFiles(new List<VersionFileInfo>(new VersionFileInfo[] { info }), new List<int>(new int[] { index }), false);
        }

        /// <param name="files">要安装的文件</param>
        /// <param name="indexes">各文件在升级列表中的序号</param>
        private bool InstallFiles(List<VersionFileInfo> files, List<int> indexes, bool all)
        {
            List<int> touched = new List<int>();
            try
            {
                // Clearing old backups first keeps RollBack from restoring a stale copy left by an
                // earlier attempt.
                if (Directory.Exists(backupDir))
                    Directory.Delete(backupDir, true);
                for (int k = 0; k < files.Count; k++)
                {
                    VersionFileInfo info = files[k];
                    int i = indexes[k];
                    // Throwing here leads into the same rollback path as an IO failure.
                    if (!info.HaveDownFlag)
                        throw new InvalidOperationException("文件未下载：" + info.FileName);
                    Raise(StartUpdateFile, new UpdateFileEventArgs(i, info.FileName));
                    string target = Inside(appDir, info.RelativePath);
                    // Only a file that already exists is backed up; RollBack reads a missing
                    // backup as "the file was new" and deletes the target.
                    if (File.Exists(target))
                    {
                        string backup = Inside(backupDir, info.RelativePath);
                        Directory.CreateDirectory(Path.GetDirectoryName(backup));
                        File.Copy(target, backup, true);
                    }
                    // Recorded after the backup but before the change, so a failure during the
                    // delete or copy still gets this file restored.
                    touched.Add(k);
                    if (info.FileOperateType == OperateType.Del)
                    {
                        if (File.Exists(target))
                            File.Delete(target);
                    }
                    else
                    {
                        Directory.CreateDirectory(Path.GetDirectoryName(target));
                        // Copies from the same relative path in the down folder that DownFile
                        // wrote to, overwriting any existing target.
                        File.Copy(Inside(downDir, info.RelativePath), target, true);
                    }
                    info.HaveUpdateFlag = true;
                    Raise(FinishUpdateFile, new UpdateFileEventArgs(i, info.FileName));
                }
            }
            catch (Exception exc)
            {
                Log.Write("安装升级文件出错，恢复程序文件。", exc);
                // touched holds positions in files, not indexes in the update list.
                RollBack(files, indexes, touched, all);
                return false;
            }
            try
            {
                // Cleanup failures are ignored, since the install has already succeeded.
                if (all)
                    Directory.Delete(workDir, true);
                else
                    File.Delete(Inside(downDir, files[0].RelativePath));
            }
            catch (IOException) { }
            catch (UnauthorizedAccessException) { }
            return true;
        }

        private void RollBack(List<VersionFileInfo> files, List<int> indexes, List<int> touched, bool all)
        {
            if (all)
                Raise(StartRollBack, new UpdateFileEventArgs(-1, null));
            // Walks touched in reverse, so the last file changed is the first restored.
            for (int n = touched.Count - 1; n >= 0; n--)
            {
                VersionFileInfo info = files[touched[n]];
                string target = Inside(appDir, info.RelativePath);
                string backup = Inside(backupDir, info.RelativePath);
                try
                {
                    // A backup means the file existed before and is copied back; without one the
                    // install created the file, so it is deleted.
                    if (File.Exists(backup))
                        File.Copy(backup, target, true);
                    else if (File.Exists(target))
                        File.Delete(target);
                    info.HaveUpdateFlag = false;
                }
                catch (Exception exc)
                {
                    // A failure on one file is logged and the loop goes on to restore the
                    // remaining files.
                    Log.Write("恢复文件出错：" + target, exc);
                }
                // Raised for every touched file even if its restore failed, with the full size as
                // progress.
                Raise(FinishRollBackFile, new DownFileChangedEventArgs(indexes[touched[n]], info.FileName, info.FileSize, info.FileSize));
            }
            if (all)
                Raise(FinishRollBack, new UpdateFileEventArgs(-1, null));
        }

        /// <summary>
        /// 升级失败（下载出错或主程序正在运行），未改动任何程序文件
        /// </summary>
        private void Fail()
        {
            // Raises the two whole-batch rollback events back to back, so listeners can show a
            // failed update although no file is restored.
            Raise(StartRollBack, new UpdateFileEventArgs(-1, null));
            Raise(FinishRollBack, new UpdateFileEventArgs(-1, null));
        }

        /// <summary>
        /// 主程序是否正在运行（在 Mono 下程序以 "mono 程序.exe" 运行，按命令行判断）
        /// </summary>
        private bool IsMainAppRunning()
        {
            // Process names carry no extension, so the program is matched by its file name without
            // one.
            string name = Path.GetFileNameWithoutExtension(entryAssemblyPath);
            // An empty name can't identify a process, so the program is reported as not running.
            if (name.Length == 0)
                return false;
            int self = Process.GetCurrentProcess().Id;
            foreach (Process p in Process.GetProcesses())
            {
                try
                {
                    // Skips the current process, which would otherwise match if the updater and
                    // the main program shared a name.
                    if (p.Id == self)
                        continue;
                    bool running = string.Equals(p.ProcessName, name, StringComparison.OrdinalIgnoreCase);
                    // Under Mono the process name starts with mono, so the command line in
                    // /proc/<id>/cmdline is read instead, where arguments are separated by NUL
                    // characters.
                    string cmdline = "/proc/" + p.Id + "/cmdline";
                    if (!running && p.ProcessName.StartsWith("mono", StringComparison.OrdinalIgnoreCase) && File.Exists(cmdline))
                    {
                        foreach (string arg in File.ReadAllText(cmdline).Split('\0'))
                        {
                            string file = arg.Replace('\\', '/');
                            // Compares each argument's last path segment with name + ".exe": for
                            // name Main, both /opt/app/Main.exe and C:\app\Main.exe match.
                            running |= string.Equals(file.Substring(file.LastIndexOf('/') + 1), name + ".exe", StringComparison.OrdinalIgnoreCase);
                        }
                    }
                    if (running)
                    {
                        Log.Write("主程序正在运行，不能安装升级：" + name);
                        return true;
                    }
                }
                catch (Exception)
                {
                    // the process has ended or can't be read
                }
            }
            return false;
        }
        #endregion

        /// <summary>
        /// 目录下的相对路径，不允许指向目录之外
        /// </summary>
        private static string Inside(string dir, string relativePath)
        {
            // root ends with exactly one separator, so a sibling folder such as app2 fails the
            // prefix check for app.
            string root = Path.GetFullPath(dir).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
            // GetFullPath resolves ".." segments before the check, so "../x" resolves above root
            // and is rejected; a rooted relativePath replaces root in Combine and is rejected
            // unless it lies inside.
            string path = Path.GetFullPath(Path.Combine(root, relativePath.Replace('\\', Path.DirectorySeparatorChar)));
            if (!path.StartsWith(root, StringComparison.OrdinalIgnoreCase))
                throw new ArgumentException("升级文件路径无效：" + relativePath);
            return path;
        }

        private void Raise(DownFileChangedEventHandler handler, DownFileChangedEventArgs e)
        {
            if (handler != null)
                handler(this, e);
        }

        private void Raise(UpdateFileEventHandler handler, UpdateFileEventArgs e)
        {
            if (handler != null)
                handler(this, e);
        }
    }
}
