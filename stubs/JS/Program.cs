// Stand-in for JS.exe, the maker's calculation solver that the calculation forms start with an
// argument after writing their CAL_T*.DAT input beside the program, and for JSSZ.exe, the second
// solver that three forms start so (009's build copies this program under both names). The
// solvers can't be had here: this stand-in computes nothing and writes no result, so a form that
// looks for its CAL_*.DAT answer finds none and says so.
namespace JS
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            return 0;
        }
    }
}
