/*
 * Tests XmlFileGetVersionInfo, which stores published versions per program name and answers update
 * checks from a client's last update time. Each test instance uses a GUID-based program name and
 * its own source folder. Version writes real files for every entry, and Dispose deletes both that
 * folder and the program's update-info file.
 */
using System;
using System.IO;
using AutoUpdate.UpdateCommon;
using Xunit;

namespace SGJS.Tests
{
    public class UpdateCommonTests : IDisposable
    {
        private readonly string program = "Test" + Guid.NewGuid().ToString("N");
        private readonly string source = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));

        public UpdateCommonTests()
        {
            Directory.CreateDirectory(source);
        }

        public void Dispose()
        {
            File.Delete(XmlFileGetVersionInfo.GetUpdateInfoFilePath(program));
            Directory.Delete(source, true);
        }

        private VersionInfo Version(DateTime time, params string[] names)
        {
            var info = new VersionInfo { UpdateTime = time, Description = "v" + time.Day };
            foreach (string name in names)
            {
                string real = Path.Combine(source, name);
                // Adding the ticks to the content makes the same file name differ between
                // versions, and FileSize is then read from the written file.
                File.WriteAllText(real, name + time.Ticks);
                info.UpdateFileList.Add(new VersionFileInfo
                {
                    FileName = name, FileOperateType = OperateType.Update, FileSize = (int)new FileInfo(real).Length,
                    RelativePath = "bin", Description = name, RealPath = real
                });
            }
            return info;
        }

        [Fact]
        public void PublishThenCheckAndList()
        {
            IGetVersionInfo service = new XmlFileGetVersionInfo();
            var t1 = new DateTime(2026, 1, 1, 8, 0, 0);
            var t2 = new DateTime(2026, 2, 1, 8, 0, 0);
            Assert.True(service.PublishVersion(Version(t1, "a.dll", "b.dll"), program));
            Assert.True(service.PublishVersion(Version(t2, "b.dll"), program));

            // The check asks whether anything was published after the given time. From t1 the t2
            // version is newer, so the answer is true; from t2 nothing is newer.
            Assert.True(service.ShouldUpdate(t1, program));
            Assert.False(service.ShouldUpdate(t2, program));

            // From t1, the two versions give a.dll and b.dll with b.dll counted once, so there are
            // 2 entries, and the newest UpdateTime, t2, is returned.
            VersionInfo all = service.GetUpdateInfo(t1, program);
            Assert.Equal(2, all.UpdateFileList.Count);
            Assert.Equal(t2, all.UpdateTime);
            VersionInfo newest = service.GetUpdateInfo(t1.AddDays(1), program);
            // From t1 plus one day only the t2 version remains, with its one file b.dll.
            // RelativePath comes back joined with the file name, as bin/b.dll.
            Assert.Equal(Path.Combine("bin", "b.dll"), Assert.Single(newest.UpdateFileList).RelativePath);
            Assert.Equal(newest.UpdateFileList[0].FileSize, newest.TotalFileSize);
        }

        [Fact]
        public void ProgramNameOutsideBaseIsRefused()
        {
            // A name such as ../../x would resolve outside the update-info folder, so the path
            // lookup throws instead of giving a path.
            Assert.Throws<ArgumentException>(() => XmlFileGetVersionInfo.GetUpdateInfoFilePath(Path.Combine("..", "..", "x")));
        }
    }
}
