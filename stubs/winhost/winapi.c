/*
 * Stand-in for the Windows DLL entry points that the programs declare (kernel32, user32, advapi32
 * and coredll), built into the same library as winhost.c; Mono finds it as libkernel32.so,
 * libKernel32.so, libuser32.so, libadvapi32.so and libcoredll.so on LD_LIBRARY_PATH.
 * It answers as Windows XP Embedded (SP2) answers, or as a desktop Windows XP (SP3) when
 * WINHOST_OS=desktop. What Linux can do it does (the clock is read, memory is moved, files are
 * opened); what only Windows can do (power off, restart, log off, set the clock, lock, unlock or
 * dismount a volume, monitor power, change the display mode) succeeds and is written as one line to the host log named
 * by WINHOST_LOG, so a run can be checked. It never changes this machine's clock or power.
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

typedef int BOOL;
typedef uint32_t DWORD;
typedef uint16_t WORD;

#define INVALID_HANDLE_VALUE (-1)
#define ERROR_SUCCESS 0
#define ERROR_INVALID_FUNCTION 1
#define ERROR_FILE_NOT_FOUND 2
#define ERROR_ACCESS_DENIED 5
#define ERROR_INVALID_HANDLE 6
#define ERROR_INVALID_PARAMETER 87
#define ERROR_INSUFFICIENT_BUFFER 122
#define ERROR_MOD_NOT_FOUND 126
#define ERROR_NO_SUCH_PRIVILEGE 1313

static __thread DWORD last_error;

static void set_error(DWORD e)
{
	last_error = e;
}

DWORD GetLastError(void)
{
	return last_error;
}

/* writes one line to the host log: time, program, request */
static void host_log(const char *fmt, ...)
{
	const char *name = getenv("WINHOST_LOG");
	char prog[256] = "", cmd[4096], stamp[32];
	const char *p;
	time_t now = time(NULL);
	ssize_t n;
	va_list ap;
	FILE *f;
	int fd;

	if (!name || !*name || !(f = fopen(name, "a"))) return;
	if ((fd = open("/proc/self/cmdline", O_RDONLY)) >= 0) {
		n = read(fd, cmd, sizeof cmd - 1);
		close(fd);
		cmd[n > 0 ? n : 0] = 0;
		for (p = cmd; p < cmd + n; p += strlen(p) + 1) {
			size_t len = strlen(p);
			const char *base = strrchr(p, '/');
			base = base ? base + 1 : p;
			if (strrchr(base, '\\')) base = strrchr(base, '\\') + 1;
			if (len > 4 && strcasecmp(p + len - 4, ".exe") == 0) { snprintf(prog, sizeof prog, "%.*s", (int)strlen(base) - 4, base); break; }
		}
	}
	strftime(stamp, sizeof stamp, "%Y-%m-%d %H:%M:%S", localtime(&now));
	fprintf(f, "%s %s[%d] ", stamp, *prog ? prog : program_invocation_short_name, (int)getpid());
	va_start(ap, fmt);
	vfprintf(f, fmt, ap);
	va_end(ap);
	fputc('\n', f);
	fclose(f);
}

static int desktop(void)
{
	const char *os = getenv("WINHOST_OS");
	return os && strcasecmp(os, "desktop") == 0;
}

/* ---- kernel32: version ---- */

typedef struct {
	DWORD dwOSVersionInfoSize, dwMajorVersion, dwMinorVersion, dwBuildNumber, dwPlatformId;
	char szCSDVersion[128];
	WORD wServicePackMajor, wServicePackMinor, wSuiteMask;
	unsigned char wProductType, wReserved;
} OSVERSIONINFOEXA;

#define VER_SUITE_EMBEDDEDNT 0x40
#define VER_SUITE_SINGLEUSERTS 0x100

BOOL GetVersionExA(OSVERSIONINFOEXA *v)
{
	if (v->dwOSVersionInfoSize != 148 && v->dwOSVersionInfoSize != sizeof *v) {
		set_error(ERROR_INSUFFICIENT_BUFFER);
		return 0;
	}
	v->dwMajorVersion = 5;
	v->dwMinorVersion = 1;
	v->dwBuildNumber = 2600;
	v->dwPlatformId = 2; /* VER_PLATFORM_WIN32_NT */
	snprintf(v->szCSDVersion, sizeof v->szCSDVersion, "Service Pack %d", desktop() ? 3 : 2);
	if (v->dwOSVersionInfoSize == sizeof *v) {
		v->wServicePackMajor = desktop() ? 3 : 2;
		v->wServicePackMinor = 0;
		v->wSuiteMask = VER_SUITE_SINGLEUSERTS | (desktop() ? 0 : VER_SUITE_EMBEDDEDNT);
		v->wProductType = 1; /* VER_NT_WORKSTATION */
		v->wReserved = 0;
	}
	return 1;
}

/* ---- kernel32: memory, time, process ---- */

void RtlMoveMemory(void *dst, const void *src, size_t len)
{
	memmove(dst, src, len);
}

typedef struct {
	WORD wYear, wMonth, wDayOfWeek, wDay, wHour, wMinute, wSecond, wMilliseconds;
} SYSTEMTIME;

void GetSystemTime(SYSTEMTIME *st)
{
	struct timespec ts;
	struct tm tm;
	clock_gettime(CLOCK_REALTIME, &ts);
	gmtime_r(&ts.tv_sec, &tm);
	st->wYear = tm.tm_year + 1900;
	st->wMonth = tm.tm_mon + 1;
	st->wDayOfWeek = tm.tm_wday;
	st->wDay = tm.tm_mday;
	st->wHour = tm.tm_hour;
	st->wMinute = tm.tm_min;
	st->wSecond = tm.tm_sec;
	st->wMilliseconds = ts.tv_nsec / 1000000;
}

BOOL SetSystemTime(const SYSTEMTIME *st)
{
	if (st->wMonth < 1 || st->wMonth > 12 || st->wDay < 1 || st->wDay > 31 || st->wHour > 23 ||
	    st->wMinute > 59 || st->wSecond > 59 || st->wMilliseconds > 999) {
		set_error(ERROR_INVALID_PARAMETER);
		return 0;
	}
	host_log("SetSystemTime %04u-%02u-%02u %02u:%02u:%02u.%03u UTC", st->wYear, st->wMonth, st->wDay,
		 st->wHour, st->wMinute, st->wSecond, st->wMilliseconds);
	return 1;
}

intptr_t GetCurrentProcess(void)
{
	return -1; /* the pseudo handle of the calling process */
}

void *LoadLibraryA(const char *name)
{
	void *h = dlopen(name, RTLD_NOW | RTLD_GLOBAL);
	if (!h) set_error(ERROR_MOD_NOT_FOUND);
	return h;
}

/* ---- kernel32: files, volumes and disks ---- */

enum { H_FILE = 1, H_VOLUME, H_DISK, H_TOKEN };
static struct { int kind, fd; char name[64]; } handles[64];

static int new_handle(int kind, int fd, const char *name)
{
	int i;
	for (i = 1; i < 64; i++)
		if (!handles[i].kind) {
			handles[i].kind = kind;
			handles[i].fd = fd;
			snprintf(handles[i].name, sizeof handles[i].name, "%s", name);
			return 0x100 + 4 * i;
		}
	set_error(ERROR_INVALID_HANDLE);
	return INVALID_HANDLE_VALUE;
}

static int handle_index(intptr_t h)
{
	int i = (int)(h - 0x100) / 4;
	if (h < 0x100 || (h - 0x100) % 4 || i >= 64 || !handles[i].kind) return 0;
	return i;
}

/* the drive letter's folder under the drive root exists */
static int drive_present(char letter)
{
	char path[8] = { letter, ':', 0 };
	struct stat st;
	return stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

#define GENERIC_WRITE 0x40000000u
#define CREATE_NEW 1
#define CREATE_ALWAYS 2
#define OPEN_ALWAYS 4
#define TRUNCATE_EXISTING 5

int CreateFileA(const char *name, DWORD access, DWORD share, void *security, DWORD disposition,
		DWORD flags, void *template_file)
{
	static const int modes[] = { 0, O_CREAT | O_EXCL, O_CREAT | O_TRUNC, 0, O_CREAT, O_TRUNC };
	int fd;

	(void)share; (void)security; (void)flags; (void)template_file;
	/* \\.\X: or \\?\X: is a volume, \\.\PHYSICALDRIVEn the n-th disk: C: on 0, D: on 1, ... */
	if ((name[0] == '\\' && name[1] == '\\' && (name[2] == '.' || name[2] == '?') && name[3] == '\\')) {
		const char *dev = name + 4;
		if (isalpha((unsigned char)dev[0]) && dev[1] == ':' && !dev[2] && drive_present(dev[0]))
			return new_handle(H_VOLUME, -1, name);
		if (strncasecmp(dev, "PHYSICALDRIVE", 13) == 0 && isdigit((unsigned char)dev[13]) &&
		    drive_present('C' + atoi(dev + 13)))
			return new_handle(H_DISK, -1, name);
		set_error(ERROR_FILE_NOT_FOUND);
		return INVALID_HANDLE_VALUE;
	}
	if (disposition < 1 || disposition > 5) {
		set_error(ERROR_INVALID_PARAMETER);
		return INVALID_HANDLE_VALUE;
	}
	fd = open(name, ((access & GENERIC_WRITE) ? O_RDWR : O_RDONLY) | modes[disposition], 0666);
	if (fd < 0) {
		set_error(errno == ENOENT ? ERROR_FILE_NOT_FOUND : errno == EEXIST ? 80 : ERROR_ACCESS_DENIED);
		return INVALID_HANDLE_VALUE;
	}
	return new_handle(H_FILE, fd, name);
}

BOOL CloseHandle(int h)
{
	int i = handle_index(h);
	if (!i) {
		set_error(ERROR_INVALID_HANDLE);
		return 0;
	}
	if (handles[i].fd >= 0) close(handles[i].fd);
	handles[i].kind = 0;
	return 1;
}

#define FSCTL_LOCK_VOLUME 0x90018
#define FSCTL_UNLOCK_VOLUME 0x9001C
#define FSCTL_DISMOUNT_VOLUME 0x90020

BOOL DeviceIoControl(int h, DWORD code, void *in, DWORD in_size, void *out, DWORD out_size,
		     DWORD *returned, void *overlapped)
{
	int i = handle_index(h);
	const char *what = code == FSCTL_LOCK_VOLUME ? "FSCTL_LOCK_VOLUME" :
			   code == FSCTL_UNLOCK_VOLUME ? "FSCTL_UNLOCK_VOLUME" :
			   code == FSCTL_DISMOUNT_VOLUME ? "FSCTL_DISMOUNT_VOLUME" : NULL;

	(void)in; (void)in_size; (void)out; (void)out_size; (void)overlapped;
	if (!i || handles[i].kind == H_TOKEN) {
		set_error(ERROR_INVALID_HANDLE);
		return 0;
	}
	if (!what || handles[i].kind == H_FILE) {
		host_log("DeviceIoControl %s 0x%X refused", handles[i].name, code);
		set_error(ERROR_INVALID_FUNCTION);
		return 0;
	}
	host_log("DeviceIoControl %s %s", handles[i].name, what);
	if (returned) *returned = 0;
	return 1;
}

/* ---- advapi32 ---- */

typedef struct { DWORD LowPart; int32_t HighPart; } LUID;
typedef struct { DWORD PrivilegeCount; LUID Luid; DWORD Attributes; } TOKEN_PRIVILEGES;

#define SE_PRIVILEGE_ENABLED 2
#define SE_SHUTDOWN_LUID 19
static int shutdown_enabled;

BOOL OpenProcessToken(intptr_t process, DWORD access, intptr_t *token)
{
	(void)access;
	if (process != -1 && !handle_index(process)) {
		set_error(ERROR_INVALID_HANDLE);
		return 0;
	}
	*token = new_handle(H_TOKEN, -1, "token");
	return *token != INVALID_HANDLE_VALUE;
}

BOOL LookupPrivilegeValueA(const char *system, const char *name, LUID *luid)
{
	static const char *names[] = { "SeShutdownPrivilege", "SeSystemtimePrivilege" };
	static const DWORD values[] = { SE_SHUTDOWN_LUID, 12 };
	size_t i;
	(void)system;
	for (i = 0; i < sizeof names / sizeof *names; i++)
		if (name && strcasecmp(name, names[i]) == 0) {
			luid->LowPart = values[i];
			luid->HighPart = 0;
			return 1;
		}
	set_error(ERROR_NO_SUCH_PRIVILEGE);
	return 0;
}

BOOL AdjustTokenPrivileges(intptr_t token, BOOL disable_all, const TOKEN_PRIVILEGES *state,
			   DWORD length, TOKEN_PRIVILEGES *previous, DWORD *return_length)
{
	int i = handle_index(token);
	if (!i || handles[i].kind != H_TOKEN) {
		set_error(ERROR_INVALID_HANDLE);
		return 0;
	}
	if (previous) {
		if (length < sizeof *previous) {
			set_error(ERROR_INSUFFICIENT_BUFFER);
			return 0;
		}
		previous->PrivilegeCount = 1;
		previous->Luid.LowPart = SE_SHUTDOWN_LUID;
		previous->Luid.HighPart = 0;
		previous->Attributes = shutdown_enabled ? SE_PRIVILEGE_ENABLED : 0;
	}
	if (return_length) *return_length = sizeof *previous;
	if (disable_all)
		shutdown_enabled = 0;
	else if (state && state->PrivilegeCount >= 1 && state->Luid.LowPart == SE_SHUTDOWN_LUID)
		shutdown_enabled = (state->Attributes & SE_PRIVILEGE_ENABLED) != 0;
	set_error(ERROR_SUCCESS);
	return 1;
}

/* ---- user32 ---- */

#define EWX_SHUTDOWN 1
#define EWX_REBOOT 2
#define EWX_FORCE 4
#define EWX_POWEROFF 8
#define EWX_FORCEIFHUNG 0x10

/* Under Mono the programs take their non-NT path (Environment.OSVersion is Unix), which asks
 * without SeShutdownPrivilege: every request is recorded and succeeds. */
BOOL ExitWindowsEx(DWORD flags, DWORD reason)
{
	char what[96];
	snprintf(what, sizeof what, "%s%s%s%s%s%s", (flags & 0xB) ? "" : "|EWX_LOGOFF", (flags & EWX_SHUTDOWN) ? "|EWX_SHUTDOWN" : "",
		 (flags & EWX_REBOOT) ? "|EWX_REBOOT" : "", (flags & EWX_POWEROFF) ? "|EWX_POWEROFF" : "",
		 (flags & EWX_FORCE) ? "|EWX_FORCE" : "", (flags & EWX_FORCEIFHUNG) ? "|EWX_FORCEIFHUNG" : "");
	host_log("ExitWindowsEx %s 0x%X", what + 1, reason);
	return 1;
}

intptr_t GetDesktopWindow(void)
{
	return 0x10010;
}

#define WM_SYSCOMMAND 0x112
#define SC_MONITORPOWER 0xF170

/* the programs pass 32-bit or pointer-sized arguments: only the low 32 bits are read */
intptr_t SendMessageA(intptr_t hwnd, DWORD msg, intptr_t wparam, intptr_t lparam)
{
	if (msg == WM_SYSCOMMAND && ((int)wparam & 0xFFF0) == SC_MONITORPOWER)
		host_log("SendMessageA 0x%X WM_SYSCOMMAND SC_MONITORPOWER %d (%s)", (int)hwnd, (int)lparam,
			 (int)lparam == -1 ? "on" : (int)lparam == 1 ? "low power" : (int)lparam == 2 ? "off" : "?");
	else
		host_log("SendMessageA 0x%X 0x%X 0x%X 0x%X", (int)hwnd, msg, (int)wparam, (int)lparam);
	return 0;
}

/* the display modes of the unit's 800x480 panel and its 640x480 mode, in Windows' order */
typedef struct {
	char dmDeviceName[32];
	WORD dmSpecVersion, dmDriverVersion, dmSize, dmDriverExtra;
	DWORD dmFields;
	int32_t dmPosition[4];
	short dmColor, dmDuplex, dmYResolution, dmTTOption, dmCollate;
	char dmFormName[32];
	WORD dmLogPixels;
	DWORD dmBitsPerPel, dmPelsWidth, dmPelsHeight, dmDisplayFlags, dmDisplayFrequency;
} DEVMODEA;

#define DM_BITSPERPEL 0x40000
#define DM_PELSWIDTH 0x80000
#define DM_PELSHEIGHT 0x100000
#define DM_DISPLAYFREQUENCY 0x400000
#define ENUM_CURRENT_SETTINGS (-1)
#define ENUM_REGISTRY_SETTINGS (-2)
#define DISP_CHANGE_BADMODE (-2)

static const DWORD modes[][3] = { { 640, 480, 8 }, { 800, 480, 8 }, { 640, 480, 16 }, { 800, 480, 16 },
				  { 640, 480, 32 }, { 800, 480, 32 } };
static int current_mode = 5;

BOOL EnumDisplaySettingsA(const char *device, DWORD mode, DEVMODEA *dm)
{
	int i = (int)mode == ENUM_CURRENT_SETTINGS || (int)mode == ENUM_REGISTRY_SETTINGS ? current_mode : (int)mode;
	(void)device;
	if (i < 0 || i >= (int)(sizeof modes / sizeof *modes) || dm->dmSize < sizeof *dm) {
		set_error(ERROR_INVALID_PARAMETER);
		return 0;
	}
	snprintf(dm->dmDeviceName, sizeof dm->dmDeviceName, "DISPLAY");
	dm->dmFields = DM_BITSPERPEL | DM_PELSWIDTH | DM_PELSHEIGHT | DM_DISPLAYFREQUENCY;
	dm->dmPelsWidth = modes[i][0];
	dm->dmPelsHeight = modes[i][1];
	dm->dmBitsPerPel = modes[i][2];
	dm->dmDisplayFlags = 0;
	dm->dmDisplayFrequency = 60;
	return 1;
}

int ChangeDisplaySettingsA(const DEVMODEA *dm, DWORD flags)
{
	int i;
	for (i = 0; dm && i < (int)(sizeof modes / sizeof *modes); i++)
		/* the app's DEVMODE holds dmBitsPerPel in 16 bits */
		if (dm->dmPelsWidth == modes[i][0] && dm->dmPelsHeight == modes[i][1] && (WORD)dm->dmBitsPerPel == modes[i][2]) {
			host_log("ChangeDisplaySettingsA %ux%ux%u 0x%X", modes[i][0], modes[i][1], modes[i][2], flags);
			current_mode = i;
			return 0; /* DISP_CHANGE_SUCCESSFUL */
		}
	host_log("ChangeDisplaySettingsA %ux%ux%u 0x%X refused: no such mode", dm ? dm->dmPelsWidth : 0,
		 dm ? dm->dmPelsHeight : 0, dm ? (WORD)dm->dmBitsPerPel : 0, flags);
	return DISP_CHANGE_BADMODE;
}
