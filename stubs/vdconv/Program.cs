// Stand-in for vdconv.exe, the maker's drawing converter, which 009's main window starts from
// its own folder before it shows the node detail drawings (节点详图集), and then ends by its process
// name. The converter can't be had here: this stand-in converts nothing; it writes the arguments
// it was given and ends by itself after a few seconds (a program that Mono starts has the process
// name mono-sgen, so the main window can't find it by name; ending at once would leave the main
// window asking an exited process for its name while it looks).
using System;
using System.Threading;

namespace vdconv
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            Console.WriteLine("vdconv.exe " + string.Join(" ", args));
            Thread.Sleep(3000);
            return 0;
        }
    }
}
