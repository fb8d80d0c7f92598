/* Stand-in for gcapi.dll, the maker's licensed calculation library declared in src/DLL_GCAPI.vb,
 * which cannot be had. Built as a Linux shared object under the name gcapi.dll, the file that
 * API_Set_License looks for beside LantaNia.exe and that Mono loads for Lib "gcapi.dll". Its
 * licence check stays in force: SetLicense always refuses with ERR_LICENSE (-1), so api_lic_ok
 * becomes -99 and every calculation behind Ck_API_Lic shows the program's own "not available"
 * message. CalcTherm, which CalcTherm and CalcTable call with no Ck_API_Lic in front, refuses
 * too with -99, the value they read as "Module not available". Nothing else is written. */

int SetLicense(int regno, char **licensee, char **expdate, char **version, char **copyright)
{
	(void)regno, (void)licensee, (void)expdate, (void)version, (void)copyright;
	return -1;
}

double CalcTherm(short method, short calc_item, double pf, double tf, short z_method, double *pp,
		 short *detail_cnt, char **detail, short specific_ok, double zf)
{
	(void)method, (void)calc_item, (void)pf, (void)tf, (void)z_method, (void)pp;
	(void)detail_cnt, (void)detail, (void)specific_ok, (void)zf;
	return -99;
}
