/* Stand-in for iptnew.dll, the maker's network licence key library (a host that can't be had here).
   The licence check stays in force: ck_netkey always refuses, so no licence is ever granted.
   Only the functions 009 reaches are here; built as libiptnew.so and found through the dllmap
   in SGJSnet.exe.config. */

/* Answers 1 when the key holds the product's licence; this stand-in has no key and answers 0. */
int ck_netkey(int kk, int kind)
{
    (void)kk;
    (void)kind;
    return 0;
}

/* Releases the key; there is none to release. */
void closekey(void)
{
}

/* Fills the sub-module list of a granted licence; with no licence it leaves the list as given. */
void getSubmod(int *kk, int *nsub, int *gsub)
{
    (void)kk;
    (void)nsub;
    (void)gsub;
}
