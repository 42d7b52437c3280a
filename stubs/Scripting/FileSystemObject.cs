// Stand-in for the Scripting runtime's FileSystemObject (ProgId "Scripting.FileSystemObject"):
// the members the code calls, handed on to System.IO.
using System.IO;
using System.Runtime.InteropServices;

namespace Scripting
{
    [ProgId("Scripting.FileSystemObject")]
    public class FileSystemObject
    {
        public bool FileExists(string FileSpec) => File.Exists(FileSpec);

        public void CopyFile(string Source, string Destination, bool OverWriteFiles = true)
        {
            File.Copy(Source, Destination, OverWriteFiles);
        }
    }
}
