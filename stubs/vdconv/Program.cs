// Stand-in for vdconv.exe, the maker's drawing converter, which 009's main window starts from
// its own folder before it shows the node detail drawings (节点详图集). The converter can't be had
// here: this stand-in converts nothing; it writes the arguments it was given and ends.
using System;

namespace vdconv
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            Console.WriteLine("vdconv.exe " + string.Join(" ", args));
            return 0;
        }
    }
}
