/* Stand-in for kernel32.dll's GetProfileStringA, declared in src/FNCT_CVAL.vb, which Set_Intl
 * uses to read the decimal and thousands separators from win.ini. There is no win.ini on Linux,
 * so every key is missing: as Windows does then, it copies the default the caller passes into the
 * buffer (cut to size - 1 characters, NUL-terminated) and returns the number of characters copied. */

#include <string.h>

unsigned int GetProfileStringA(const char *app, const char *key, const char *def,
			       char *buf, unsigned int size)
{
	size_t n;

	(void)app;
	(void)key;
	if (!buf || size == 0)
		return 0;
	if (!def)
		def = "";
	n = strlen(def);
	if (n > size - 1)
		n = size - 1;
	memcpy(buf, def, n);
	buf[n] = '\0';
	return n;
}
