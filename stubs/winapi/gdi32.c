/* Stand-in for gdi32.dll's StartPage and EndPage, declared in src/DLL_WIN_API.vb, which
 * FNCT_PRINT.Do_Print_New_Page calls to break the page inside one PrintPage event. Mono maps
 * gdi32 to libgdiplus, which has neither, so the program's dllmap sends them here. Under Mono
 * Graphics.GetHdc hands over libgdiplus's graphics record, whose cairo context follows the
 * back-end tag; when that context draws on the PostScript page of a print job, EndPage shows the
 * page (cairo_show_page) and the report goes on on a new sheet, as on a Windows printer. Cairo is
 * already loaded by libgdiplus and is looked up at run time. StartPage has nothing to do. */
#include <dlfcn.h>
#include <stddef.h>

#define CAIRO_SURFACE_TYPE_PS 2

struct gdip_graphics {
	int backend;
	void *ct;
};

int StartPage(void *hdc)
{
	(void)hdc;
	return 1;
}

int EndPage(void *hdc)
{
	void *cairo = dlopen("libcairo.so.2", RTLD_LAZY | RTLD_NOLOAD);
	void (*show_page)(void *);
	void *(*get_target)(void *);
	int (*surface_type)(void *);
	void *ct;

	if (cairo == NULL || hdc == NULL)
		return 1;
	show_page = (void (*)(void *))dlsym(cairo, "cairo_show_page");
	get_target = (void *(*)(void *))dlsym(cairo, "cairo_get_target");
	surface_type = (int (*)(void *))dlsym(cairo, "cairo_surface_get_type");
	ct = ((struct gdip_graphics *)hdc)->ct;
	if (show_page && get_target && surface_type && ct && surface_type(get_target(ct)) == CAIRO_SURFACE_TYPE_PS)
		show_page(ct);
	dlclose(cairo);
	return 1;
}
