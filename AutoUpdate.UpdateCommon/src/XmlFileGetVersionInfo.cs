/*
 * Keeps release history for a program in an XML file named after the program, beside the
 * application base, and publishes new releases. PublishVersion appends a Version element with its
 * File entries to that file, then copies the release files into a new version folder and grants
 * read access on it. ShouldUpdate compares a client's date with the root Time attribute.
 * GetUpdateInfo merges every Version at or after that date into one file list, keeping one entry
 * per path. Both sides read and write dates with the shared timeFormat, and every path passes
 * through IsUnderDirectory before use.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Security.AccessControl;
using AutoUpdate.UpdateCommon;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 使用XML文件记录版本信息的读取工具
    /// 版本信息存到单独一个XML文件，以项目名+.xml作为读取AutoUpdateASPNETServer的配置文件，配置文件中描述了更新信息xml文件的位置
    /// </summary>
    public class XmlFileGetVersionInfo : IGetVersionInfo
    {
        #region 常量

        /// <summary>
        /// The document element must carry this name; otherwise the read methods return a default
        /// or null, and PublishVersion returns false.
        /// </summary>
        private const string RootXmlNode = "VersionTime"; //根节点名称

        private const string XmlNodeVersion = "Version"; //版本节点名称
        private const string XmlNodeVersionTime = "Time"; //版本时间节点名称
        private const string XmlNodeDescription = "Description"; //描述节点名称
        private const string XmlNodeBatNo = "BatNo";  //批次号
        private const string XmlNodeFile = "File"; //文件节点名称
        private const string XmlNodeFileName = "Name"; //文件名节点名称
        private const string XmlNodeFileType = "Type"; //文件操作类型节点名称
        private const string XmlNodeFileSize = "Size"; //文件大小名称


        #region 格式
        /// <summary>
        /// Used both to write and to parse the Time attributes, so changing it makes existing files
        /// unreadable by ParseExact.
        /// </summary>
        public const string timeFormat = "yyyy.MM.dd HH:mm:ss";
        #endregion 格式

        #region 相对文件路径节点名称
        private const string XmlNodeRelativeFilePath = "RelativePath"; //相对文件路径节点名称
        #endregion

        #endregion

        #region 成员变量
        /// <summary>
        /// 判断更新的时间
        /// </summary>
        public const string Time = "Time";
        #region 判断更新的时间

        #endregion

        #endregion

        #region IGetVersionInfo 成员

        /// <summary>
        /// 判断指定项目是否需要升级
        /// </summary>
        /// <param name="time">判断时间</param>
        /// <param name="MainProgress">管理的应用程序名称，如：DatabaseManager</param>
        /// <returns>是否需要升级，true：需要，false：不需要</returns>
        bool IGetVersionInfo.ShouldUpdate(DateTime time,string MainProgress)
        {
          
            // Throws ArgumentException if the program name resolves to a path outside the
            // application base.
            string serverUpdateInfoFile = GetUpdateInfoFilePath(MainProgress); 

            // A missing file is an error here, not a "no update" answer.
            if (!File.Exists(serverUpdateInfoFile))
            {
                throw new Exception(string.Format("不存在需要更新的配置文件{0}！", serverUpdateInfoFile));
           }

            // Reads the root Time attribute, which PublishVersion overwrites with the latest
            // release time.
            DateTime versionInfoTime = GetUpdateTime(serverUpdateInfoFile);
           // An update is needed only when the server time is strictly later; equal times count as
           // up to date.
           if (versionInfoTime <= time)
           {
               return false;
           }
           else
           {
               return true;
           }
        }
        #region 读取升级时间
        /// <summary>
        /// 读取升级时间
        /// </summary>
        /// <param name="serverUpdateInfoFile">服务器端升级配置文件</param>
        /// <returns></returns>
        private static DateTime GetUpdateTime(string serverUpdateInfoFile)
        {
            // Fallback returned when the root is not a "VersionTime" element; being early, it
            // makes ShouldUpdate return false for any later client date.
            DateTime updateTime = new DateTime(2000, 1, 1);

            XmlDocument xmlDoc = new XmlDocument();
            // Load sits outside the try block, so a missing or malformed file throws without being
            // logged here.
            xmlDoc.Load(serverUpdateInfoFile);
            XmlNode xmlRoot = xmlDoc.DocumentElement;

            // Root-level problems are logged and answered with the fallback date instead of
            // throwing.
            if (xmlRoot == null)
            {
                Log.Write("读取升级配置文件出错。");
                return updateTime;
            }
            else
            {
                try
                {
                    if (xmlRoot.NodeType == XmlNodeType.Element)
                    {
                        if (xmlRoot.Name == RootXmlNode)
                        {
                            // A missing Time attribute raises a NullReferenceException, and text
                            // that does not match timeFormat raises a FormatException; both are
                            // logged and rethrown below.
                            updateTime = DateTime.ParseExact(xmlRoot.Attributes[XmlFileGetVersionInfo.Time].Value, XmlFileGetVersionInfo.timeFormat, null);
                            return updateTime;
                        }
                    }
                }
                catch (Exception exc)
                {
                    //写升级日志
                    Log.Write("读取升级配置文件出错。", exc);
                    throw exc;
                }
                // Reached when the root is not an element or has another name.
                return updateTime;
            }

        }
        #endregion 读取升级时间

        /// <summary>
        /// 获取升级信息
        /// </summary>
        /// <param name="time">判断时间</param>
        /// <param name="MainProgress">管理的应用程序名称，如：DatabaseManager</param>
        /// <returns>包含升级时间和升级文件列表的类</returns>
        VersionInfo IGetVersionInfo.GetUpdateInfo(DateTime time, string MainProgress)
        {
            XmlDocument xmlDoc = new XmlDocument();

            // The same name check as ShouldUpdate applies before the file is loaded.
            string updateInfoFile = GetUpdateInfoFilePath(MainProgress);
            xmlDoc.Load(updateInfoFile);
            VersionInfo newVersionInfo = new VersionInfo();
            // If no Version qualifies, the result keeps the client's own time and has no files
            // added.
            newVersionInfo.UpdateTime = time;

            XmlNode xmlRoot = xmlDoc.DocumentElement;

            if (xmlRoot == null)
            {
                // An empty document yields null without logging, unlike the name mismatch below.
                return null;
            }

            if (xmlRoot.Name != RootXmlNode)
            {
                Log.Write("升级配置文件格式出错。");
                return null;
            }

            try
            {
                // Version elements are processed in document order, so each later release
                // overwrites the description and time and adds its files to the merged list.
                foreach (XmlNode rootNode in xmlRoot.ChildNodes)
                {
                    #region 升级配置文件修改层次，使升级更方便
                    if (rootNode.NodeType == XmlNodeType.Element)
                    {
                        if (rootNode.Name == XmlNodeVersion)
                        {
                            // Every Version must have Time and Description attributes; a missing
                            // one aborts the whole read through the catch below.
                            DateTime updateFileTime = DateTime.ParseExact(rootNode.Attributes[XmlFileGetVersionInfo.Time].Value, XmlFileGetVersionInfo.timeFormat, null);
                            // Releases dated exactly at the client's time are still included, so a
                            // client that reports the last release time receives that release
                            // again.
                            if (updateFileTime < time)
                            {
                                continue;
                            }
                            // BatNo is always reset to empty here; the batch-number node name is
                            // never read.
                            newVersionInfo.BatNo = "";
                            newVersionInfo.Description = rootNode.Attributes[XmlNodeDescription].Value;
                            newVersionInfo.UpdateTime = updateFileTime;

                            foreach (XmlNode versionNode in rootNode.ChildNodes)
                            {
                                if (versionNode.NodeType == XmlNodeType.Element)
                                {
                                    if (versionNode.Name == XmlNodeFile)
                                    {
                                        VersionFileInfo versionFile = new VersionFileInfo();
                                        versionFile.FileName = versionNode.Attributes[XmlNodeFileName].Value;
                                        // The Type text must match an OperateType member name such
                                        // as "Update" or "Del", or Enum.Parse throws.
                                        versionFile.FileOperateType = (OperateType)Enum.Parse(typeof(OperateType), versionNode.Attributes[XmlNodeFileType].Value);
                                        // Size is parsed as an int and summed into TotalFileSize.
                                        versionFile.FileSize = int.Parse(versionNode.Attributes[XmlNodeFileSize].Value);
                                        string path = versionNode.Attributes[XmlNodeRelativeFilePath].Value; //相对路径
                                        versionFile.UploadTime = updateFileTime;

                                        // The stored RelativePath includes the file name, e.g.
                                        // path "bin" and name "a.dll" give "bin\a.dll", and this
                                        // combined value is the duplicate key.
                                        versionFile.RelativePath = Path.Combine(path, versionFile.FileName);

                                        versionFile.Description = versionNode.Attributes[XmlNodeDescription].Value;

                                        #region 处理重复文件
                                        // Placeholder that HaveExistFile replaces with the
                                        // matching list entry when one exists.
                                        VersionFileInfo VOut = new VersionFileInfo();
                                        // A path seen in an earlier release is replaced rather
                                        // than listed twice, so each path appears at most once.
                                        if (!HaveExistFile(newVersionInfo.UpdateFileList, versionFile.FileName, versionFile.RelativePath, ref VOut))
                                        {
                                            newVersionInfo.TotalFileSize += versionFile.FileSize;
                                            newVersionInfo.UpdateFileList.Add(versionFile);
                                        }
                                        else
                                        {
                                            // Ordering is Update(0) < Add(1) < Del(2) < Run(3). A
                                            // later entry keeps the stronger earlier operation
                                            // unless that operation was Del. For example, an
                                            // earlier Add followed by Update stays Add, an earlier
                                            // Run followed by Add becomes Run, and an earlier Del
                                            // followed by Update stays Update.
                                            if (VOut.FileOperateType != OperateType.Del && versionFile.FileOperateType < VOut.FileOperateType)
                                            {
                                                versionFile.FileOperateType = VOut.FileOperateType;
                                            }
                                            // Swaps the old size for the new one so TotalFileSize
                                            // counts only the entries left in the list.
                                            newVersionInfo.TotalFileSize -= VOut.FileSize;
                                            newVersionInfo.UpdateFileList.Remove(VOut);
                                            newVersionInfo.TotalFileSize += versionFile.FileSize;
                                            newVersionInfo.UpdateFileList.Add(versionFile);
                                        }
                                        #endregion
                                    }
                                }
                            }

                        }
                    }
                    #endregion 升级配置文件修改层次，使升级更方便
                }
                // Holds the latest qualifying release's time and description plus the merged file
                // list across all qualifying releases.
                return newVersionInfo;
            }
            catch (Exception exc)
            {
                //写升级日志
                Log.Write("读取升级配置文件出错。", exc);
                throw exc;
            }

        }
        /// <summary>
        /// 判断已经存在文件
        /// </summary>
        /// <param name="list"></param>
        /// <param name="FileName"></param>
        /// <returns></returns>
        private bool HaveExistFile(List<VersionFileInfo> list, string FileName, string FilePath, ref VersionFileInfo VOut)
        {
            // The match requires equal RelativePath and FileName, using case-sensitive string
            // equality; the first match wins.
            bool bResult = false;
            foreach (VersionFileInfo file in list)
            {
                if (file.RelativePath == FilePath && file.FileName == FileName)
                {
                    bResult = true;
                    VOut = file;
                    break;
                }
            }
            return bResult;

        }
        #endregion

        #region 发布版本
        /// <summary>
        /// 发布版本
        /// </summary>
        /// <param name="versionInfo">版本基本信息</param>
        /// <param name="MainProgress">管理的应用程序名称</param>
        /// <returns>成功返回true</returns>
        public bool PublishVersion(VersionInfo versionInfo, string MainProgress)
        {
            #region 升级配置文件处理

            XmlDocument xmlDoc = new XmlDocument();
            //文件名 “项目名”+.XML
            string strFileName = GetUpdateInfoFilePath(MainProgress);
            // The parent folder is created first because MainProgress may contain subfolders, e.g.
            // "Tools\App" gives "<base>\Tools\App.xml".
            string strDir = PathAndFolder.GetParentDirectory(strFileName);
            if (!Directory.Exists(strDir))
            {
                Directory.CreateDirectory(strDir);
            }

            //没有配置文件的时候创建xml文件
            if (!File.Exists(strFileName))
            {
                // A new file starts with empty Time and Description attributes so the assignments
                // below have attributes to set.
                XmlElement newRoot;
                newRoot = xmlDoc.CreateElement(RootXmlNode);
                newRoot.SetAttribute(XmlFileGetVersionInfo.Time, "");
                newRoot.SetAttribute(XmlNodeDescription, "");
                xmlDoc.AppendChild(newRoot);
                xmlDoc.Save(strFileName);
            }

            // Existing files are appended to rather than rewritten, so all earlier releases stay
            // in the history.
            xmlDoc.Load(strFileName);
            XmlNode xmlRoot = xmlDoc.DocumentElement;

            if (xmlRoot == null)
            {
                return false;
            }

            if (xmlRoot.Name != RootXmlNode)
            {
                Log.Write("配置文件格式出错。");
                return false;
            }

            try
            {
                // The root Time always holds the most recently published time; this is the value
                // ShouldUpdate compares against.
                xmlRoot.Attributes[XmlFileGetVersionInfo.Time].Value = versionInfo.UpdateTime.ToString(timeFormat);
                xmlRoot.Attributes[XmlNodeDescription].Value = versionInfo.Description;
                XmlElement newVersion;
                newVersion = xmlDoc.CreateElement(XmlNodeVersion);
                // The release time is written in timeFormat, so GetUpdateInfo can parse it back
                // exactly.
                newVersion.SetAttribute(XmlFileGetVersionInfo.Time, versionInfo.UpdateTime.ToString(timeFormat));
                newVersion.SetAttribute(XmlNodeDescription, versionInfo.Description);
                foreach (VersionFileInfo fileInfo in versionInfo.UpdateFileList)
                {
                    XmlElement newFile = xmlDoc.CreateElement(XmlNodeFile);
                    newFile.SetAttribute(XmlNodeFileName, fileInfo.FileName);
                    newFile.SetAttribute(XmlNodeFileType, fileInfo.FileOperateType.ToString());
                    newFile.SetAttribute(XmlNodeFileSize, fileInfo.FileSize.ToString());
                        // Written as given; GetUpdateInfo later combines this value with the file
                        // name to form the path key.
                        newFile.SetAttribute(XmlNodeRelativeFilePath, fileInfo.RelativePath);
                    newFile.SetAttribute(XmlNodeDescription, fileInfo.Description);

                    newVersion.AppendChild(newFile);
                }
                // Both branches place the new Version as the last child, keeping releases in
                // publish order for GetUpdateInfo.
                if (xmlRoot.HasChildNodes)
                {
                    XmlNode lastNode = xmlRoot.LastChild;
                    xmlRoot.InsertAfter(newVersion, lastNode);
                }
                else
                    xmlRoot.AppendChild(newVersion);


                // The XML is saved before any file is copied, so a copy failure leaves the new
                // Version entry in place.
                xmlDoc.Save(strFileName);

            }
            catch (Exception exc)
            {
                //写升级日志
                Log.Write("生成或者更新配置文件出错。", exc);
                throw exc;
            }
            #endregion

            #region 文件发布处理

            // Takes the folder part of MainProgress, e.g. "Tools\App" gives "Tools" and "App"
            // gives "", so files land under the matching subfolder of the publish base.
            string strApplicationBase=MainProgress.Contains("\\")? MainProgress.Substring(0, MainProgress.LastIndexOf('\\')):"";
            // Returns true on success; copy errors are rethrown, so false is only returned by the
            // earlier XML checks.
            bool result = CopyFile(versionInfo, strApplicationBase);
            #endregion

            return result;
        }
        #endregion

        #region 获取升级配置文件地址
        /// <summary>
        /// 取升级配置文件地址
        /// </summary>
        /// <param name="MainProgress"></param>
        /// <returns></returns>
        public static string GetUpdateInfoFilePath(string MainProgress)
        {
            // For example, with base "C:\site\" and "Tools\App", the result is
            // "C:\site\Tools\App.xml".
            string strFileName = MainProgress + ".xml";           
            string strBase = AppDomain.CurrentDomain.SetupInformation.ApplicationBase;
            string strPath = Path.Combine(strBase, strFileName);
            // Rejects names that leave the base, such as "..\App" or a rooted path, because
            // Path.Combine returns a rooted second argument unchanged.
            if (!IsUnderDirectory(strBase, strPath))
            {
                throw new ArgumentException(string.Format("应用程序名称无效：{0}", MainProgress), "MainProgress");
            }
            return strPath;
        }

        /// <summary>
        /// 判断路径是否位于指定目录之内
        /// </summary>
        /// <param name="baseDir">基础目录</param>
        /// <param name="path">要判断的路径</param>
        /// <returns>位于目录之内返回true</returns>
        private static bool IsUnderDirectory(string baseDir, string path)
        {
            char[] separators = new char[] { Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar };
            // Both sides get exactly one trailing separator, so "C:\site2\" does not start with
            // "C:\site\" and sibling folders are not accepted.
            string fullBase = Path.GetFullPath(baseDir).TrimEnd(separators) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(path).TrimEnd(separators) + Path.DirectorySeparatorChar;
            // The comparison ignores case to match Windows paths; a path equal to the base itself
            // also passes.
            return fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
        }
        #endregion

        #region 发布文件操作

        #region 复制文件
        /// <summary>
        /// 复制文件
        /// </summary>
        /// <param name="versionInfo">版本信息</param>
        /// <param name="relativePath">相对路径</param>
        /// <returns>成功返回true</returns>
        private static bool CopyFile(VersionInfo versionInfo, string relativePath)
        {
            // A configured "VirtualPath" overrides the application base as the publish root; an
            // empty or missing value falls back to it.
            string ApplicationBase = AppSetingKey.GetConfigValue("VirtualPath");
            if (string.IsNullOrEmpty(ApplicationBase))
            {
                ApplicationBase = AppDomain.CurrentDomain.SetupInformation.ApplicationBase;
            }
            string strCombinedBase = Path.Combine(ApplicationBase, relativePath);
            // Prevents a relativePath containing ".." from reaching outside the publish root.
            if (!IsUnderDirectory(ApplicationBase, strCombinedBase))
            {
                throw new ArgumentException(string.Format("发布路径无效：{0}", relativePath), "relativePath");
            }
            ApplicationBase = strCombinedBase;


            // The new folder is derived from the release time, so each publish gets its own target
            // folder.
            string strNewPath = PathAndFolder.CreateNewVersionFold(ApplicationBase, versionInfo.UpdateTime);
            try
            {
                foreach (VersionFileInfo fileInfo in versionInfo.UpdateFileList)
                {
                    // Only FileName is used for the destination, so files are copied flat into the
                    // version folder regardless of their RelativePath.
                    string strNewFileName = Path.Combine(strNewPath, fileInfo.FileName);
                    // A file name such as "..\x.dll" would escape the version folder, so it throws
                    // and aborts the loop; files copied before it remain.
                    if (!IsUnderDirectory(strNewPath, strNewFileName))
                    {
                        throw new ArgumentException(string.Format("文件名无效：{0}", fileInfo.FileName));
                    }

                    // RealPath is the source on disk, and an existing destination file is
                    // overwritten.
                    File.Copy(fileInfo.RealPath, strNewFileName, true);

                }

                //设置权限
                CreateDirAndAddDirectorySecurity(strNewPath);
            }
            catch (Exception exc)
            {
                //写升级日志
                Log.Write("复制文件出错。", exc);
                throw exc;
            }
            return true;
        }
        #endregion

        /// <summary>
        /// 添加目录权限
        /// </summary>
        /// <param name="pathname">要增加权限的路径</param>
        /// <param name="username">用户</param>
        /// <param name="power">权限值</param>
        private static void addpathPower(string pathname, string username, string power)
        {
            //增加权限(参数为路径地址，准备附加权限的用户，附加的权限)
            DirectoryInfo dInfo = new DirectoryInfo(pathname);
            // Clearing ReadOnly sets the attributes to Normal, which also drops any other
            // attribute flags.
            if ((dInfo.Attributes & FileAttributes.ReadOnly) != 0)
            {
                dInfo.Attributes = FileAttributes.Normal;
            }
            DirectorySecurity dSecurity = dInfo.GetAccessControl();
            // Only these four strings grant rights; any other value changes nothing.
            switch (power)
            {
                case "FullControl":
                    dSecurity.AddAccessRule(new FileSystemAccessRule(username, FileSystemRights.FullControl, AccessControlType.Allow));
                    dInfo.SetAccessControl(dSecurity);
                    break;
                case "ReadOnly":
                    dSecurity.AddAccessRule(new FileSystemAccessRule(username, FileSystemRights.Read, AccessControlType.Allow));
                    dInfo.SetAccessControl(dSecurity);
                    break;
                case "Write":
                    dSecurity.AddAccessRule(new FileSystemAccessRule(username, FileSystemRights.Write, AccessControlType.Allow));
                    dInfo.SetAccessControl(dSecurity);
                    break;
                case "Modify":
                    dSecurity.AddAccessRule(new FileSystemAccessRule(username, FileSystemRights.Modify, AccessControlType.Allow));
                    dInfo.SetAccessControl(dSecurity);
                    break;
                default: break;
            }
        }

        /// <summary>
        /// 创建文件夹
        /// </summary>
        /// <param name="dirName">目录名</param>
        private static void CreateDirAndAddDirectorySecurity(string dirName)
        {
            try
            {
                // Creates the folder if needed, so this can be called before or after the copies.
                if (!Directory.Exists(dirName))
                {
                    Log.Write("创建文件夹：" + dirName);
                    Directory.CreateDirectory(dirName);
                }
                Log.Write("设置文件夹权限：" + dirName);
                // Read is granted to the Everyone and ASPNET accounts; the rule inherits to
                // subfolders and files.
                if (Directory.Exists(dirName))
                {
                    //增加Everyone只读权限
                    AddDirectorySecurity(dirName, "Everyone", "R");
                    //增加IIS运行帐户只读权限
                    AddDirectorySecurity(dirName, "ASPNET", "R");
                }

            }
            catch (Exception exc)
            {
                // Failures are logged and not rethrown, so CopyFile still returns true when the
                // rights could not be set.
                Log.Write("设置文件夹权限出错：" + dirName);
                Log.LogException(exc);
            }
        }

        #region 为目录增加权限
        /// <summary>
        /// 为目录增加权限
        /// </summary>
        /// <param name="FileName">文件柜名</param>
        /// <param name="Account">NT账号名</param>
        /// <param name="UserRights">权限：</param>
        private static void AddDirectorySecurity(string FileName, string Account, string UserRights)
        {
            // Each uppercase letter adds a right, e.g. "RW" gives Read|Write and "F" gives
            // FullControl; a string with none of them leaves the rights at zero.
            FileSystemRights Rights = 0;
            if (UserRights.IndexOf("R") >= 0)
            {
                Rights |= FileSystemRights.Read;
            }
            if (UserRights.IndexOf("C") >= 0)
            {
                Rights |= FileSystemRights.ChangePermissions;
            }
            if (UserRights.IndexOf("F") >= 0)
            {
                Rights |= FileSystemRights.FullControl;
            }
            if (UserRights.IndexOf("W") >= 0)
            {
                Rights |= FileSystemRights.Write;
            }

            DirectoryInfo dInfo = new System.IO.DirectoryInfo(FileName);
            DirectorySecurity dSecurity = dInfo.GetAccessControl();
            // ContainerInherit with ObjectInherit and no propagation limits lets the rule apply to
            // the folder, its subfolders and its files.
            InheritanceFlags inheritanceFlags = InheritanceFlags.ContainerInherit | InheritanceFlags.ObjectInherit;
            FileSystemAccessRule accessRule = new FileSystemAccessRule(Account,
                Rights,
                inheritanceFlags,
                PropagationFlags.None,
                AccessControlType.Allow);

            bool isModified = false;
            // Add merges the rule with any existing allow rule for the same account instead of
            // replacing it.
            bool success = dSecurity.ModifyAccessRule(AccessControlModification.Add, accessRule, out isModified);
            // The security descriptor is written back even when the modification failed; that
            // failure is only logged.
            dInfo.SetAccessControl(dSecurity);
            if (!success)
            {
                Log.Write("设置文件夹权限出错：" + FileName);
            }
        }
        #endregion 为目录增加权限

        #region
        /// <summary>
        /// 设置ASP.NET版本--暂时未用到。
        /// </summary>
        /// <param name="virDirName"></param>
        private void SetVersion(string virDirName)
        {
            try
            {
                Microsoft.Win32.RegistryKey keyFramework;
                string strSoftRootPath; //软件安装目录
                keyFramework =
                    Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\.NETFramework");
                // InstallRoot is the framework install folder read from the machine registry; a
                // missing key or value throws and is caught below.
                strSoftRootPath = keyFramework.GetValue("InstallRoot").ToString();
                //2.0框架路径
                strSoftRootPath = Path.Combine(strSoftRootPath, "v2.0.50727");

                System.Diagnostics.Process p = new System.Diagnostics.Process();
                System.Diagnostics.ProcessStartInfo startInfo = new System.Diagnostics.ProcessStartInfo();

                // Runs the tool from the framework folder with -s on the IIS path built from
                // virDirName, re-registering that virtual directory with this framework.
                startInfo.FileName = "aspnet_regiis.exe";
                startInfo.Arguments = "-s W3SVC/1/ROOT/" + virDirName;
                startInfo.WorkingDirectory = strSoftRootPath;
                DirectoryInfo dirInfo = new DirectoryInfo(strSoftRootPath);
                // If the framework folder is missing, a hint is logged and nothing is run.
                if (!dirInfo.Exists)
                {
                    //设置记录对象   
                    Log.Write("在您的机器中没有发现ASP.Net2.0版本,这样您在启动框架时候可能遇到问题,\n提示您在安装完组建后安装2.0版本,并修改虚拟目录中[" + virDirName + "]为此版本！");
                    return;
                }
                p.StartInfo = startInfo;
                p.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden;
                // The hidden process is awaited, so the call blocks until registration finishes;
                // exceptions are logged by message only.
                p.Start();
                p.WaitForExit();
            }
            catch (Exception e)
            {
                //操作记录日志   
                Log.Write("设置aspnet版本时错误：" + e.Message);
            }
        } 
        #endregion 

        #endregion 文件操作
    }
}
