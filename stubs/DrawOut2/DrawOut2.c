/* Stand-in for DrawOut2.dll, the maker's native support-frame drawing writer (a host that can't be
   had here). DRAWOUT draws nothing and writes no file. Built as libDrawOut2.so and found through
   the dllmap in SGJSnet.exe.config. */

void DRAWOUT(int nType, const char *strParam, const char *strPath)
{
    (void)nType;
    (void)strParam;
    (void)strPath;
}
