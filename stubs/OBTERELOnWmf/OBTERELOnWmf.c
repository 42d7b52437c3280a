/* Stand-in for OBTERELOnWmf.dll, the maker's native converter of 005's system-diagram drawing
   files (.dat) into Windows metafiles (a host that can't be had here). The .dat format is not
   known here, so no metafile is made: the report is written without the diagrams, as it is when
   the converter leaves no file. Built as libOBTERELOnWmf.so, mapped in OBTEREL.exe.config. */
void OnWmf(int nLength, const char *datName, const char *wmfName)
{
    (void)nLength;
    (void)datName;
    (void)wmfName;
}
