/*
 * Stand-in for the Windows host (Windows XP Embedded on the meter's PC), preloaded into every
 * program with LD_PRELOAD. At the libc calls that Mono makes it gives the programs:
 *  - the Windows file system: a drive path ("D:\Flowmeter\state", "d:", and the same after Mono
 *    has put the working folder in front of it) names a folder under the drive root
 *    $WINHOST_ROOT (drive C: is $WINHOST_ROOT/C), "\" is a folder separator, and names are found
 *    without regard to case, as on Windows. Folders are made with their parents on the drive, as
 *    .NET on Windows makes each folder of a path. Mono's own path functions (Path, FileInfo's
 *    Directory and Name) take "\" as a separator too, so they split a drive path as Windows does.
 *  - serial ports: a pseudo-terminal takes the modem-line requests (TIOCMGET/TIOCMSET/TIOCMBIS/
 *    TIOCMBIC) that only a real port knows, so SerialPort.Open works on it; each fd keeps the DTR
 *    and RTS bits set on it until it is closed, and each change is sent to the meter stand-in
 *    that serves the pty (a datagram on ${METER_TIOCM_DIR:-/tmp}/tiocm-pts-N.sock).
 *  - process names: a program run by Mono shows as its assembly's name (PortablePCApp, GarleRix,
 *    Flashinator), not as mono-sgen, to the programs on the same stand-in host (same drive root).
 *  - .bat files: started through the command interpreter on PATH (cmd), as Windows starts them.
 *  - programs started by a drive path: Mono is given the path of the folder the drive path names,
 *    so the program finds the dlls and the .config beside it.
 * The Windows DLL entry points (kernel32, user32, advapi32, coredll) are in winapi.c, in the same
 * library. $WINHOST_ROOT is read on every call; with it unset no path is changed.
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <limits.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/ioctl.h>
#include <sys/mman.h>
#include <sys/socket.h>
#include <sys/stat.h>
#include <sys/statfs.h>
#include <sys/statvfs.h>
#include <sys/time.h>
#include <sys/un.h>
#include <unistd.h>
#include <utime.h>

/* the old stat entry points that glibc's headers no longer declare */
int __xstat(int v, const char *path, struct stat *st);
int __xstat64(int v, const char *path, struct stat64 *st);
int __lxstat(int v, const char *path, struct stat *st);
int __lxstat64(int v, const char *path, struct stat64 *st);
extern char **environ;
static int proc_maps(const char *path);
static int drive_list(const char *path);

#define REAL(name) static __typeof__(name) *real_##name; \
	if (!real_##name) real_##name = (__typeof__(name) *)dlsym(RTLD_NEXT, #name)

/* ---- drive paths ---- */

static int is_drive_at(const char *p, const char *start)
{
	return (p == start || p[-1] == '/') && isalpha((unsigned char)p[0]) && p[1] == ':' &&
		(p[2] == 0 || p[2] == '\\' || p[2] == '/');
}

/* Appends name to dir (length n) as found in dir without regard to case; returns the new length. */
static size_t add_component(char *dir, size_t n, const char *name, size_t len, int *found)
{
	REAL(lstat);
	struct stat st;
	char want[NAME_MAX + 1];
	if (len > NAME_MAX || n + len + 2 >= PATH_MAX) { *found = 0; return n; }
	memcpy(want, name, len);
	want[len] = 0;
	dir[n] = '/';
	strcpy(dir + n + 1, want);
	if (*found && real_lstat(dir, &st) != 0) {
		DIR *d;
		struct dirent *e;
		dir[n] = 0;
		*found = 0;
		if ((d = opendir(n ? dir : "/")) != NULL) {
			while ((e = readdir(d)) != NULL)
				if (strcasecmp(e->d_name, want) == 0) { strcpy(want, e->d_name); *found = 1; break; }
			closedir(d);
		}
		dir[n] = '/';
		strcpy(dir + n + 1, want);
	}
	return n + 1 + strlen(want);
}

/*
 * Mono's path functions (Path, FileInfo.Directory, DirectoryName, Name ...) split a path at the
 * separators that its Path class asks the runtime for once: answered as on Windows, "\" as well
 * as "/", they split a drive path such as "E:\FlowMeter\x.inf" at its folders as Windows does.
 * The answer is set once the runtime has its root domain (its internal calls are set up), which
 * is before it opens its class library and runs any managed code.
 */
static unsigned short alt_separator(void)
{
	return '\\';
}

static void windows_separators(void)
{
	static int done;
	static void *(*root_domain)(void);
	static void (*add_internal_call)(const char *, const void *);
	if (done) return;
	if (!root_domain && (!(root_domain = dlsym(RTLD_DEFAULT, "mono_get_root_domain")) ||
	    !(add_internal_call = dlsym(RTLD_DEFAULT, "mono_add_internal_call"))))
		done = 1;
	else if (root_domain()) {
		add_internal_call("System.IO.MonoIO::get_AltDirectorySeparatorChar", (const void *)alt_separator);
		done = 1;
	}
}

/*
 * Maps path to out. Returns path itself when nothing is to change, else out. *drive_len (if
 * given) is set to the length of the drive folder in out when the path named a drive.
 */
static const char *map_path(const char *path, char *out, size_t *drive_len)
{
	const char *root = getenv("WINHOST_ROOT");
	const char *p, *rest = NULL;
	size_t n, len, root_len;
	int found = 1;

	windows_separators();
	if (drive_len) *drive_len = 0;
	if (!path || !root || !*root) return path;
	for (p = path; *p; p++)
		if (is_drive_at(p, path)) { rest = p; break; }
	root_len = strlen(root);
	while (root_len > 1 && root[root_len - 1] == '/') root_len--;
	if (rest) {
		if (root_len >= PATH_MAX) return path;
		memcpy(out, root, root_len);
		n = add_component(out, root_len, rest, 1, &found);
		if (drive_len) *drive_len = n;
		p = rest + 2;
	} else if (strchr(path, '\\')) {
		if (*path == '/') { n = 0; out[0] = 0; }
		else if (!getcwd(out, PATH_MAX)) return path;
		else n = strlen(out);
		/* names are found without regard to case only inside the drive root */
		p = *path == '/' ? path : out;
		found = strncmp(p, root, root_len) == 0 && (p[root_len] == '/' || p[root_len] == '\\' || !p[root_len]);
		if (n == 1) n = 0;
		p = path;
	} else
		return path;
	while (*p) {
		while (*p == '/' || *p == '\\') p++;
		for (len = 0; p[len] && p[len] != '/' && p[len] != '\\'; len++);
		if (len) n = add_component(out, n, p, len, &found);
		p += len;
	}
	if (n == 0) out[n++] = '/';
	out[n] = 0;
	return out;
}

/* makes the folders of path on its drive that are missing, from the drive folder on */
static void make_parents(char *path, size_t drive_len)
{
	REAL(mkdir);
	char *s;
	for (s = path + drive_len + 1; (s = strchr(s, '/')) != NULL; s++) {
		*s = 0;
		real_mkdir(path, 0777);
		*s = '/';
	}
}

#define MAPPED(arg) char arg##_buf[PATH_MAX]; const char *arg##_m = map_path(arg, arg##_buf, NULL)

#define WRAP1(ret, name, params, call) \
	ret name params { REAL(name); MAPPED(path); return real_##name call; }

WRAP1(int, stat, (const char *path, struct stat *st), (path_m, st))
WRAP1(int, stat64, (const char *path, struct stat64 *st), (path_m, st))
WRAP1(int, lstat, (const char *path, struct stat *st), (path_m, st))
WRAP1(int, lstat64, (const char *path, struct stat64 *st), (path_m, st))
WRAP1(int, __xstat, (int v, const char *path, struct stat *st), (v, path_m, st))
WRAP1(int, __xstat64, (int v, const char *path, struct stat64 *st), (v, path_m, st))
WRAP1(int, __lxstat, (int v, const char *path, struct stat *st), (v, path_m, st))
WRAP1(int, __lxstat64, (int v, const char *path, struct stat64 *st), (v, path_m, st))
WRAP1(int, fstatat, (int fd, const char *path, struct stat *st, int fl), (fd, path_m, st, fl))
WRAP1(int, fstatat64, (int fd, const char *path, struct stat64 *st, int fl), (fd, path_m, st, fl))
WRAP1(int, statx, (int fd, const char *path, int fl, unsigned int mask, struct statx *st), (fd, path_m, fl, mask, st))
WRAP1(int, statfs, (const char *path, struct statfs *st), (path_m, st))
WRAP1(int, statfs64, (const char *path, struct statfs64 *st), (path_m, st))
WRAP1(int, statvfs, (const char *path, struct statvfs *st), (path_m, st))
WRAP1(int, statvfs64, (const char *path, struct statvfs64 *st), (path_m, st))
WRAP1(int, faccessat, (int fd, const char *path, int mode, int fl), (fd, path_m, mode, fl))
WRAP1(int, rmdir, (const char *path), (path_m))
WRAP1(int, unlink, (const char *path), (path_m))
WRAP1(int, unlinkat, (int fd, const char *path, int fl), (fd, path_m, fl))
WRAP1(int, remove, (const char *path), (path_m))
WRAP1(int, chdir, (const char *path), (path_m))
WRAP1(int, chmod, (const char *path, mode_t mode), (path_m, mode))
WRAP1(int, chown, (const char *path, uid_t u, gid_t g), (path_m, u, g))
WRAP1(int, lchown, (const char *path, uid_t u, gid_t g), (path_m, u, g))
WRAP1(int, utime, (const char *path, const struct utimbuf *t), (path_m, t))
WRAP1(int, utimes, (const char *path, const struct timeval t[2]), (path_m, t))
WRAP1(int, lutimes, (const char *path, const struct timeval t[2]), (path_m, t))
WRAP1(int, utimensat, (int fd, const char *path, const struct timespec t[2], int fl), (fd, path_m, t, fl))
WRAP1(int, truncate, (const char *path, off_t len), (path_m, len))
WRAP1(int, truncate64, (const char *path, off64_t len), (path_m, len))
WRAP1(int, creat, (const char *path, mode_t mode), (path_m, mode))
WRAP1(int, creat64, (const char *path, mode_t mode), (path_m, mode))
WRAP1(int, __open_2, (const char *path, int fl), (path_m, fl))
WRAP1(int, __open64_2, (const char *path, int fl), (path_m, fl))
WRAP1(FILE *, freopen, (const char *path, const char *mode, FILE *f), (path_m, mode, f))
WRAP1(DIR *, opendir, (const char *path), (path_m))
WRAP1(char *, realpath, (const char *path, char *res), (path_m, res))
WRAP1(ssize_t, readlink, (const char *path, char *buf, size_t n), (path_m, buf, n))
WRAP1(ssize_t, readlinkat, (int fd, const char *path, char *buf, size_t n), (fd, path_m, buf, n))
WRAP1(int, mknod, (const char *path, mode_t mode, dev_t dev), (path_m, mode, dev))
WRAP1(int, symlink, (const char *target, const char *path), (target, path_m))

#define WRAP_OPEN(name, ...) \
	int name(__VA_ARGS__, int fl, ...) \
	{ \
		REAL(name); MAPPED(path); \
		mode_t mode = 0; \
		if (fl & (O_CREAT | O_TMPFILE)) { va_list ap; va_start(ap, fl); mode = va_arg(ap, mode_t); va_end(ap); } \
		int maps = proc_maps(path); \
		if (maps < 0) maps = drive_list(path); \
		return maps >= 0 ? maps : OPEN_CALL; \
	}
#define OPEN_CALL real_open(path_m, fl, mode)
WRAP_OPEN(open, const char *path)
#undef OPEN_CALL
#define OPEN_CALL real_open64(path_m, fl, mode)
WRAP_OPEN(open64, const char *path)
#undef OPEN_CALL
#define OPEN_CALL real_openat(fd, path_m, fl, mode)
WRAP_OPEN(openat, int fd, const char *path)
#undef OPEN_CALL
#define OPEN_CALL real_openat64(fd, path_m, fl, mode)
WRAP_OPEN(openat64, int fd, const char *path)
#undef OPEN_CALL

int access(const char *path, int mode)
{
	REAL(access);
	MAPPED(path);
	int r = real_access(path_m, mode);
	size_t n = strlen(path_m);
	/* Windows runs a batch file through its command interpreter: it counts as a program */
	if (r != 0 && errno == EACCES && (mode & X_OK) && n > 4 && strcasecmp(path_m + n - 4, ".bat") == 0)
		r = real_access(path_m, mode & ~X_OK);
	return r;
}

int mkdir(const char *path, mode_t mode)
{
	REAL(mkdir);
	char buf[PATH_MAX];
	size_t drive_len;
	const char *m = map_path(path, buf, &drive_len);
	int r = real_mkdir(m, mode);
	if (r != 0 && errno == ENOENT && drive_len) {
		make_parents(buf, drive_len);
		r = real_mkdir(m, mode);
	}
	return r;
}

int mkdirat(int fd, const char *path, mode_t mode)
{
	REAL(mkdirat);
	MAPPED(path);
	return real_mkdirat(fd, path_m, mode);
}

int rename(const char *from, const char *to)
{
	REAL(rename);
	MAPPED(from);
	MAPPED(to);
	return real_rename(from_m, to_m);
}

int link(const char *from, const char *to)
{
	REAL(link);
	MAPPED(from);
	MAPPED(to);
	return real_link(from_m, to_m);
}

/* ---- process names ---- */

/* the path of the assembly that the Mono process pid runs */
static int assembly_of(long pid, char *out)
{
	char name[64], cmd[4096], cwd[PATH_MAX], joined[PATH_MAX], buf[PATH_MAX];
	ssize_t n;
	size_t i;
	int fd;

	snprintf(name, sizeof name, "/proc/%ld/cmdline", pid);
	if ((fd = open(name, O_RDONLY)) < 0) return 0;
	n = read(fd, cmd, sizeof cmd - 1);
	close(fd);
	if (n <= 0) return 0;
	cmd[n] = 0;
	for (i = strlen(cmd) + 1; i < (size_t)n; i += strlen(cmd + i) + 1) {
		size_t len = strlen(cmd + i);
		if (len > 4 && strcasecmp(cmd + i + len - 4, ".exe") == 0) break;
	}
	if (i >= (size_t)n) return 0;
	snprintf(name, sizeof name, "/proc/%ld/cwd", pid);
	if (cmd[i] == '/' || (n = readlink(name, cwd, sizeof cwd - 1)) < 0) n = 0;
	cwd[n] = 0;
	snprintf(joined, sizeof joined, "%s/%s", cwd, cmd + i);
	snprintf(out, PATH_MAX, "%s", map_path(joined, buf, NULL));
	return 1;
}

/* the process pid runs on this stand-in host: with the same drive root */
static int same_host(long pid)
{
	const char *root = getenv("WINHOST_ROOT");
	char name[64], env[65536], want[PATH_MAX + 16];
	size_t want_len;
	ssize_t n;
	int fd;

	if (!root || !*root) return 0;
	snprintf(name, sizeof name, "/proc/%ld/environ", pid);
	if ((fd = open(name, O_RDONLY)) < 0) return 0;
	n = read(fd, env + 1, sizeof env - 2);
	close(fd);
	if (n <= 0) return 0;
	env[0] = 0;
	want_len = snprintf(want, sizeof want, "%cWINHOST_ROOT=%s", 0, root) + 1;
	return memmem(env, n + 1, want, want_len) != NULL;
}

/* a path or name of the Mono runtime (mono, mono-sgen) */
static int is_mono(const char *path)
{
	const char *base = strrchr(path, '/');
	return strncmp(base ? base + 1 : path, "mono", 4) == 0;
}

/*
 * Mono names a process after the module in /proc/<pid>/maps that is the process's executable
 * (it follows symbolic links to compare them). For another Mono process this gives a copy of its
 * maps in which the runtime's file is named by a link <tmp>/winhost-<uid>/<Assembly>.exe that
 * leads to the runtime, so the process is named after its assembly, as on Windows. -1: not one.
 * Only processes on the same stand-in host (the same drive root) are named so.
 */
static int proc_maps(const char *path)
{
	REAL(open);
	char exe[PATH_MAX], asm_path[PATH_MAX], link_path[PATH_MAX], old[PATH_MAX], *end, *text = NULL;
	const char *base, *tmp = getenv("TMPDIR");
	size_t len = 0, cap = 0, exe_len;
	ssize_t n;
	long pid;
	int fd, out;

	if (strncmp(path, "/proc/", 6) != 0) return -1;
	pid = strtol(path + 6, &end, 10);
	if (end == path + 6 || strcmp(end, "/maps") != 0 || pid == getpid() || !same_host(pid)) return -1;
	snprintf(link_path, sizeof link_path, "/proc/%ld/exe", pid);
	if ((n = readlink(link_path, exe, sizeof exe - 1)) <= 0) return -1;
	exe[n] = 0;
	if (!is_mono(exe) || !assembly_of(pid, asm_path)) return -1;
	base = strrchr(asm_path, '/');
	snprintf(link_path, sizeof link_path, "%s/winhost-%d", tmp && *tmp ? tmp : "/tmp", (int)getuid());
	mkdir(link_path, 0700);
	snprintf(link_path + strlen(link_path), sizeof link_path - strlen(link_path), "%s", base);
	if ((n = readlink(link_path, old, sizeof old - 1)) < 0 || (size_t)n != strlen(exe) || memcmp(old, exe, n) != 0) {
		unlink(link_path);
		if (symlink(exe, link_path) != 0) return -1;
	}
	if ((fd = real_open(path, O_RDONLY)) < 0) return -1;
	do {
		if (cap - len < 65536) text = realloc(text, cap += 65536);
		n = read(fd, text + len, cap - len);
		if (n > 0) len += n;
	} while (n > 0);
	close(fd);
	if ((out = memfd_create("maps", 0)) >= 0) {
		char *line, *nl;
		exe_len = strlen(exe);
		for (line = text; line < text + len; line = nl + 1) {
			nl = memchr(line, '\n', text + len - line);
			if (!nl) nl = text + len;
			if ((size_t)(nl - line) > exe_len && memcmp(nl - exe_len, exe, exe_len) == 0 && nl[-exe_len - 1] == ' ') {
				write(out, line, nl - exe_len - line);
				write(out, link_path, strlen(link_path));
			} else
				write(out, line, nl - line);
			if (nl < text + len) write(out, "\n", 1);
		}
		lseek(out, 0, SEEK_SET);
	}
	free(text);
	return out;
}

FILE *fopen(const char *path, const char *mode)
{
	REAL(fopen);
	MAPPED(path);
	int maps = proc_maps(path);
	if (maps < 0) maps = drive_list(path);
	return maps >= 0 ? fdopen(maps, mode) : real_fopen(path_m, mode);
}

FILE *fopen64(const char *path, const char *mode)
{
	return fopen(path, mode);
}

/* ---- drives ---- */

#define DRIVE_NO_ROOT_DIR 1
#define DRIVE_REMOVABLE 2
#define DRIVE_FIXED 3

/* the type of the drive that a root path such as "C:\" names: C: and D: are the PC's disks, any
 * other drive folder under the root is a removable stick */
static unsigned int drive_type(const unsigned short *name, int len)
{
	char drive[3] = { 0, ':', 0 }, buf[PATH_MAX];
	struct stat st;
	if (len < 2 || name[1] != ':' || name[0] > 127 || !isalpha(name[0])) return DRIVE_NO_ROOT_DIR;
	drive[0] = toupper(name[0]);
	if (stat(map_path(drive, buf, NULL), &st) != 0 || !S_ISDIR(st.st_mode)) return DRIVE_NO_ROOT_DIR;
	return drive[0] == 'C' || drive[0] == 'D' ? DRIVE_FIXED : DRIVE_REMOVABLE;
}

/*
 * Mono lists the drives (DriveInfo.GetDrives, Environment.GetLogicalDrives) from the mount
 * table /proc/self/mountinfo, and takes a drive's type from its file system type, which never
 * makes a removable drive on Linux. On a stand-in host (WINHOST_ROOT set) the process sees a mount
 * table of the drive root's drives, "C:\" for the folder C, in drive order, and Mono's drive-type
 * call is answered by drive_type. Sizes and free space are those of the file system that holds
 * each drive folder (statvfs of the drive path, mapped above). -1: not the mount table.
 */
static int drive_list(const char *path)
{
	const char *root = getenv("WINHOST_ROOT");
	char own[64], folder[PATH_MAX], *src, *d;
	void (*add_internal_call)(const char *, const void *);
	static int registered;
	struct dirent *e;
	struct stat st;
	DIR *dir;
	int out, letter, n = 0;

	if (strncmp(path, "/proc/", 6) != 0 || !root || !*root) return -1;
	snprintf(own, sizeof own, "/proc/%d/mountinfo", (int)getpid());
	if (strcmp(path, "/proc/self/mountinfo") != 0 && strcmp(path, own) != 0) return -1;
	if (!registered && (add_internal_call = dlsym(RTLD_DEFAULT, "mono_add_internal_call")) != NULL) {
		add_internal_call("System.IO.DriveInfo::GetDriveTypeInternal", (const void *)drive_type);
		registered = 1;
	}
	if ((out = memfd_create("mountinfo", 0)) < 0 || !(dir = opendir(root))) return out;
	for (letter = 'A'; letter <= 'Z'; letter++) {
		rewinddir(dir);
		while ((e = readdir(dir)) != NULL)
			if (toupper((unsigned char)e->d_name[0]) == letter && !e->d_name[1]) break;
		snprintf(folder, sizeof folder, "%s/%s", root, e ? e->d_name : "");
		if (!e || stat(folder, &st) != 0 || !S_ISDIR(st.st_mode)) continue;
		/* mount point C:\ and source (the drive folder) escaped as the kernel writes them */
		n++;
		dprintf(out, "%d 1 0:%d / %c:\\134 rw - %s ", n, n, letter, letter == 'C' || letter == 'D' ? "ntfs" : "vfat");
		for (src = folder; *src; src = d + 1) {
			d = src + strcspn(src, " \t\n\\");
			write(out, src, d - src);
			if (!*d) break;
			dprintf(out, "\\%03o", *d);
		}
		dprintf(out, " rw\n");
	}
	closedir(dir);
	lseek(out, 0, SEEK_SET);
	return out;
}

/* ---- starting programs: drive paths and .bat files ---- */

/*
 * Mono takes a program's folder (its application base, where the dlls beside it and its .config
 * are found) from the assembly's path as given: a drive path is given to Mono as the folder it
 * names. args: argv with its first .exe argument mapped.
 */
#define MONO_ARGS(args, argv) \
	size_t argc_, i_; \
	for (argc_ = 0; argv[argc_]; argc_++); \
	char *args[argc_ + 1], exe_[PATH_MAX]; \
	memcpy(args, argv, (argc_ + 1) * sizeof *args); \
	for (i_ = 1; i_ < argc_; i_++) \
		if (strlen(argv[i_]) > 4 && strcasecmp(argv[i_] + strlen(argv[i_]) - 4, ".exe") == 0) { \
			args[i_] = (char *)map_path(argv[i_], exe_, NULL); \
			break; \
		}

int execve(const char *path, char *const argv[], char *const envp[])
{
	REAL(execve);
	MAPPED(path);
	size_t n = strlen(path_m), argc, i;

	if (n > 4 && strcasecmp(path_m + n - 4, ".bat") == 0) {
		/* cmd /c file.bat args: the interpreter found on PATH */
		const char *dirs = getenv("PATH");
		char cmd[PATH_MAX];
		for (argc = 0; argv[argc]; argc++);
		char *args[argc + 4];
		args[0] = "cmd";
		args[1] = "/c";
		args[2] = (char *)path;
		for (i = 1; i <= argc; i++) args[i + 2] = argv[i];
		while (dirs && *dirs) {
			size_t len = strcspn(dirs, ":");
			snprintf(cmd, sizeof cmd, "%.*s/cmd", (int)len, dirs);
			if (access(cmd, X_OK) == 0) return real_execve(cmd, args, envp);
			dirs += len + (dirs[len] == ':');
		}
		errno = ENOENT;
		return -1;
	}
	if (is_mono(path_m)) {
		MONO_ARGS(args, argv);
		return real_execve(path_m, args, envp);
	}
	return real_execve(path_m, argv, envp);
}

int execv(const char *path, char *const argv[])
{
	return execve(path, argv, environ);
}

int execvp(const char *file, char *const argv[])
{
	REAL(execvp);
	if (strchr(file, '/')) return execve(file, argv, environ);
	if (is_mono(file)) {
		MONO_ARGS(args, argv);
		return real_execvp(file, args);
	}
	return real_execvp(file, argv);
}

/* ---- serial ports ---- */

static int modem_lines[1024];

/*
 * Tells the meter stand-in the lines of the pty it serves: one datagram with the fd's bits in
 * decimal to ${METER_TIOCM_DIR:-/tmp}/tiocm-pts-N.sock for /dev/pts/N. Nobody listening is no error.
 */
static void tell_lines(int fd)
{
	const char *dir = getenv("METER_TIOCM_DIR");
	char tty[64], text[16];
	struct sockaddr_un to = { .sun_family = AF_UNIX };
	int e = errno, s;

	if (ttyname_r(fd, tty, sizeof tty) == 0 && strncmp(tty, "/dev/pts/", 9) == 0 &&
	    snprintf(to.sun_path, sizeof to.sun_path, "%s/tiocm-pts-%s.sock", dir && *dir ? dir : "/tmp", tty + 9) < (int)sizeof to.sun_path &&
	    (s = socket(AF_UNIX, SOCK_DGRAM | SOCK_NONBLOCK | SOCK_CLOEXEC, 0)) >= 0) {
		sendto(s, text, snprintf(text, sizeof text, "%d", modem_lines[fd]), MSG_DONTWAIT, (struct sockaddr *)&to, sizeof to);
		close(s);
	}
	errno = e;
}

int ioctl(int fd, unsigned long req, ...)
{
	REAL(ioctl);
	va_list ap;
	va_start(ap, req);
	void *arg = va_arg(ap, void *);
	va_end(ap);
	int e = errno, r = real_ioctl(fd, req, arg);

	/* a pseudo-terminal has no modem lines: keep what the program set, as a port would */
	if (r == -1 && (errno == ENOTTY || errno == EINVAL) && fd >= 0 && fd < 1024 && arg &&
	    (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC) && isatty(fd)) {
		int *bits = (int *)arg;
		if (req == TIOCMGET) *bits = modem_lines[fd];
		else if (req == TIOCMSET) modem_lines[fd] = *bits;
		else if (req == TIOCMBIS) modem_lines[fd] |= *bits;
		else modem_lines[fd] &= ~*bits;
		if (req != TIOCMGET) tell_lines(fd);
		errno = e;
		r = 0;
	}
	return r;
}

/* a closed port's lines are forgotten: the next file on that fd starts with none */
int close(int fd)
{
	REAL(close);
	if (fd >= 0 && fd < 1024) modem_lines[fd] = 0;
	return real_close(fd);
}
