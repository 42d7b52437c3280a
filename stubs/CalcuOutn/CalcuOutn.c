/* Stand-in for CalcuOutn.dll, the maker's native table calculation-book viewer (a host that can't
   be had here). ShowOut shows nothing and leaves the caller's output string as it was. Built as
   libCalcuOutn.so and found through the dllmap in SGJSnet.exe.config. */

void ShowOut(const char *strT, const char *menuId, char **strOutT)
{
    (void)strT;
    (void)menuId;
    (void)strOutT;
}
