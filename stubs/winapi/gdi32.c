/* Stand-in for gdi32.dll's StartPage and EndPage, declared in src/DLL_WIN_API.vb, which
 * FNCT_PRINT.Do_Print_New_Page calls to break the page inside one PrintPage event. Mono maps
 * gdi32 to libgdiplus, which has neither, so the program's dllmap sends them here. The device
 * context arrives cut to the 32-bit Integer the program declares (Mono's is a 64-bit pointer)
 * and cannot be used: both answer success (> 0) and leave the print job as it is, so the report
 * goes on on the same sheet. */

int StartPage(int hdc)
{
	(void)hdc;
	return 1;
}

int EndPage(int hdc)
{
	(void)hdc;
	return 1;
}
