// Stand-in for the update web service (see UpdateServiceHost.cs): serves on 127.0.0.1, or publishes
// a version through 001's XmlFileGetVersionInfo.PublishVersion.
using System;
using System.Collections.Generic;
using System.IO;
using AutoUpdate.UpdateCommon;

namespace UpdateServer
{
    static class Program
    {
        /// <summary>
        /// UpdateServer.exe [port]                                     serve (default port 8731)
        /// UpdateServer.exe publish program description file...        publish a version of the files
        /// </summary>
        static int Main(string[] args)
        {
            if (args.Length > 0 && args[0] == "publish")
            {
                if (args.Length < 4)
                {
                    Console.Error.WriteLine("UpdateServer.exe publish <program> <description> <file>...");
                    return 2;
                }
                VersionInfo info = Publish(args[1], args[2], new List<string>(args).GetRange(3, args.Length - 3));
                Console.WriteLine("published {0} {1}: {2} file(s)", args[1], info.UpdateTime.ToString(XmlFileGetVersionInfo.timeFormat), info.UpdateFileList.Count);
                return 0;
            }
            int port = args.Length > 0 ? int.Parse(args[0]) : 8731;
            using (new UpdateServiceHost(port))
            {
                Console.WriteLine("update service on http://127.0.0.1:{0}/ , versions in {1}", port, UpdateServiceHost.InfoRoot);
                Console.WriteLine("press Enter to stop");
                if (Console.ReadLine() == null)
                    System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite);
            }
            return 0;
        }

        /// <summary>
        /// Publishes the files as a version of the program, timed now, to be installed into the
        /// program folder.
        /// </summary>
        public static VersionInfo Publish(string program, string description, IEnumerable<string> files)
        {
            DateTime now = DateTime.Now;
            VersionInfo info = new VersionInfo();
            info.UpdateTime = new DateTime(now.Year, now.Month, now.Day, now.Hour, now.Minute, now.Second);
            info.Description = description;
            foreach (string file in files)
            {
                VersionFileInfo fileInfo = new VersionFileInfo();
                fileInfo.FileName = Path.GetFileName(file);
                fileInfo.FileOperateType = OperateType.Update;
                fileInfo.FileSize = (int)new FileInfo(file).Length;
                fileInfo.RelativePath = "";
                fileInfo.Description = description;
                fileInfo.RealPath = Path.GetFullPath(file);
                info.UpdateFileList.Add(fileInfo);
                info.TotalFileSize += fileInfo.FileSize;
            }
            new XmlFileGetVersionInfo().PublishVersion(info, program);
            return info;
        }
    }
}
