/* Stand-in for the licence library cryp2007.dll, which can't be had here. It holds the
 * functions that Form1 and the CRYPTO module call, and always refuses: each answers 0, a refused
 * licence. Built into libcryp2007.so beside the exe, where Mono finds it for "cryp2007.dll". */

short Crypto(short re, short rn, short da, short us, short ne, short sc, const char *cf, const char *ci, short df) { return 0; }
short UsersUpdate(void) { return 0; }
short SetGlobals(short ver, const char *code) { return 0; }
short SetTrialSettings(short code2, short code3, short code4, short transfer) { return 0; }
short SetModuleMask(short mask) { return 0; }
short LicenseCheck(short transfer) { return 0; }
short IsLicensed(short transfer) { return 0; }
short ResetControlFile(void) { return 0; }
short UsersCheck(void) { return 0; }
short CheckActivationCode(short transfer) { return 0; }
short GetRuns(void) { return 0; }
short SetTransferCode(short transfer) { return 0; }
