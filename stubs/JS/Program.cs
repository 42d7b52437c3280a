// Stand-in for JS.exe, the maker's calculation solver that the calculation forms start with an
// argument after writing their CAL_T*.DAT input beside the program. The solver can't be had here:
// this stand-in computes nothing and writes no result, so a form that looks for its CAL_*.DAT
// answer finds none and says so.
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
