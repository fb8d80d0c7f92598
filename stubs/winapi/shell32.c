/* Stand-in for shell32.dll's ShellExecuteA and SHFileOperationA, declared in src/DLL_WIN_API.vb.
 * ShellExecuteA (help, guides, web site, specifications folder, exported files) hands the URL,
 * file or folder to the desktop's opener, $BROWSER when set, else xdg-open, started detached; it
 * returns above 32 when the opener started and 32 or less when it could not, as Windows does.
 * SHFileOperationA (FNCT_FILE.Recycle_File) performs the delete it is asked for: Linux has no
 * recycle bin to send the file to, so FOF_ALLOWUNDO is not kept. */

#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <errno.h>
#include <fcntl.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <unistd.h>

#define SE_ERR_FNF 2		/* file not found */
#define SE_ERR_OOM 8		/* the opener could not be started */
#define SE_ERR_NOASSOC 31	/* no opener */
#define SE_STARTED 42		/* any value above 32 is success */

#define FO_DELETE 3

/* SHFILEOPSTRUCT as the program declares it and Mono marshals it (sequential, ANSI strings,
 * Boolean as a 4-byte BOOL); on 64-bit Linux the pointers are 8 bytes, so the offsets are
 * 0, 4, 8, 16, 24, 28, 32, 40 and the size 48, which this struct has too. */
struct shfileop {
	int hwnd;
	int wFunc;
	const char *pFrom;	/* NUL-separated list ending in two NULs */
	const char *pTo;
	short fFlags;
	int fAnyOperationsAborted;
	int hNameMappings;
	const char *lpszProgressTitle;
};

/* Paths reach here as the program writes them, with backslashes, maybe a drive letter, and the
 * application folder lower-cased; MONO_IOMAP mends those for Mono's own file calls only. This
 * turns backslashes into slashes, drops a drive letter, and takes each name that does not exist
 * as written from its folder in whatever case it has there. */
static void linux_path(const char *win, char *out, size_t size)
{
	char tmp[4096], cand[4096], *p, *name, *save;
	struct stat st;
	struct dirent *e;
	DIR *d;

	snprintf(tmp, sizeof tmp, "%s", win);
	for (p = tmp; *p; p++)
		if (*p == '\\')
			*p = '/';
	p = tmp;
	if (isalpha((unsigned char)p[0]) && p[1] == ':')
		p += 2;
	snprintf(out, size, "%s", p);
	if (stat(out, &st) == 0)
		return;
	snprintf(out, size, "%s", *p == '/' ? "/" : "");
	for (name = strtok_r(p, "/", &save); name; name = strtok_r(NULL, "/", &save)) {
		snprintf(cand, sizeof cand, "%s%s%s", out,
			 *out && out[strlen(out) - 1] != '/' ? "/" : "", name);
		if (lstat(cand, &st) != 0 && (d = opendir(*out ? out : "."))) {
			while ((e = readdir(d)))
				if (strcasecmp(e->d_name, name) == 0) {
					snprintf(cand, sizeof cand, "%s%s%s", out,
						 *out && out[strlen(out) - 1] != '/' ? "/" : "", e->d_name);
					break;
				}
			closedir(d);
		}
		snprintf(out, size, "%s", cand);
	}
}

int ShellExecuteA(int hwnd, const char *operation, const char *file, const char *parameters,
		  const char *directory, int show)
{
	char path[4096];
	const char *target = file, *opener = getenv("BROWSER");
	struct stat st;
	int fds[2], err = 0;
	pid_t pid;

	(void)hwnd, (void)operation, (void)parameters, (void)directory, (void)show;
	if (!file || !*file)
		return SE_ERR_FNF;
	if (!strstr(file, "://") && strncasecmp(file, "mailto:", 7) != 0) {
		linux_path(file, path, sizeof path);
		if (stat(path, &st) != 0)
			return SE_ERR_FNF;
		target = path;
	}
	if (!opener || !*opener)
		opener = "xdg-open";

	/* A child that exits at once starts the opener in a session of its own, so the opener is
	 * detached and leaves no zombie; the pipe closes on exec, or carries exec's errno back. */
	if (pipe2(fds, O_CLOEXEC) != 0)
		return SE_ERR_OOM;
	pid = fork();
	if (pid == 0) {
		setsid();
		pid = fork();
		if (pid == 0) {
			int null = open("/dev/null", O_RDWR);

			dup2(null, 0);
			dup2(null, 1);
			execlp(opener, opener, target, (char *)NULL);
		}
		if (pid > 0)
			_exit(0);
		err = errno;
		(void)!write(fds[1], &err, sizeof err);
		_exit(127);
	}
	close(fds[1]);
	if (pid < 0)
		err = errno;
	else {
		waitpid(pid, NULL, 0);
		if (read(fds[0], &err, sizeof err) != sizeof err)
			err = 0;
	}
	close(fds[0]);
	if (err)
		return err == ENOENT ? SE_ERR_NOASSOC : SE_ERR_OOM;
	return SE_STARTED;
}

int SHFileOperationA(struct shfileop *op)
{
	char path[4096];
	const char *p;
	int rc = 0;

	if (!op || !op->pFrom || op->wFunc != FO_DELETE)
		return 87;	/* ERROR_INVALID_PARAMETER: only the delete is stood in for */
	op->fAnyOperationsAborted = 0;
	for (p = op->pFrom; *p; p += strlen(p) + 1) {
		linux_path(p, path, sizeof path);
		if (remove(path) != 0)
			rc = 2;	/* ERROR_FILE_NOT_FOUND */
	}
	return rc;
}
