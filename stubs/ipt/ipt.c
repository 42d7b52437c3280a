/* Stand-in for _ipt.dll, the maker's licence-key library that 005 (OBTEREL) asks for its dongle and
   certificate checks (a host that can't be had here). The checks stay in force: every check answers
   "no licence". Built as lib_ipt.so and found through the dllmap in OBTEREL.exe.config. */

/* Answers non-zero when the dongle holds the product; there is no dongle: 0. */
int ck_netsg(int kk, int k1, int k2, int k3, int k4, int n)
{
    (void)kk; (void)k1; (void)k2; (void)k3; (void)k4; (void)n;
    return 0;
}

/* Answers 1 when a licence certificate is granted; none is: 0. */
int cknetkey_Cert(int kk, int kind)
{
    (void)kk; (void)kind;
    return 0;
}

/* Releases the certificate; there is none to release. */
void closenetkey_Cert(void)
{
}
