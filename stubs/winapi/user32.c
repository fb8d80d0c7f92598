/* Stand-in for user32.dll's GetSystemMetrics, declared in src/FNCT_WINAPI32.vb and read by
 * Start_Up (src/FNCT_MAIN.vb) for the frame, edge, caption and menu sizes. Linux has no such
 * metrics: it answers what a standard Windows desktop (Windows 10, 96 dpi, default theme) gives
 * for each index the program passes, and 0, as Windows does, for any other. */

int GetSystemMetrics(int index)
{
	switch ((short)index) {	/* the program declares the index as a Short */
	case 4:			/* SM_CYCAPTION */
		return 23;
	case 15:		/* SM_CYMENU */
		return 20;
	case 32:		/* SM_CXFRAME, also SM_CXSIZEFRAME */
	case 33:		/* SM_CYFRAME, also SM_CYSIZEFRAME */
		return 4;
	case 45:		/* SM_CXEDGE */
	case 46:		/* SM_CYEDGE */
		return 2;
	}
	return 0;
}
