/*
 * Stand-in for the board driver library Cgos.dll that CgosClr (003, Cgos.cs) calls. It presents
 * one board with two temperature sensors, unit 0 the CPU and unit 1 the board (the order
 * ETXControl_CongaElxEco reads them in), each with its limits. Current temperatures are read from
 * this machine where Linux exposes them (hwmon chips, thermal zones), else a steady value. The
 * board's name and maker come from DMI where present. Only the entry points the code calls are
 * here. Built by tools/setup.sh as libCgos.so, the name Mono probes for "Cgos.dll" beside
 * CgosClr.dll.
 */
#include <fnmatch.h>
#include <glob.h>
#include <stdint.h>
#include <stdio.h>
#include <string.h>

typedef struct {
	uint32_t dwSize, dwType, dwFlags, dwAlarm, dwRes, dwMin, dwMax, dwAlarmHi, dwHystHi,
		dwAlarmLo, dwHystLo;
} CGOSTEMPERATUREINFO;

typedef struct {
	uint16_t wYear, wMonth, wDayOfWeek, wDay, wHour, wMinute, wSecond, wMilliseconds;
} CGOSTIME;

typedef struct {
	uint32_t dwSize, dwFlags;
	char szReserved[16], szBoard[16], szBoardSub[16], szManufacturer[16];
	CGOSTIME stManufacturingDate, stLastRepairDate;
	char szSerialNumber[16];
	uint16_t wProductRevision, wSystemBiosRevision, wBiosInterfaceRevision,
		wBiosInterfaceBuildRevision;
	uint32_t dwClasses, dwPrimaryClass, dwRepairCounter;
	char szPartNumber[20], szEAN[20];
	uint32_t dwManufacturer;
} CGOSBOARDINFO;

#define CGOS_BOARD_CLASS_CPU 0x00000001
#define CGOS_TEMP_CPU 0x00010000
#define CGOS_TEMP_BOARD 0x00040000
#define CGOS_SENSOR_ACTIVE 0x00000001
#define CGOS_SENSOR_ALARM 0x00000002
#define BOARD_HANDLE 1

/* Limits and steady values in 1/1000 degrees Celsius; the names are those of the hwmon chips and
   thermal zones that measure the part. */
static const struct {
	uint32_t type, min, max, steady;
	const char *names[5];
} sensors[2] = {
	{ CGOS_TEMP_CPU, 0, 100000, 45000, { "coretemp", "k10temp", "x86_pkg_temp", "cpu*thermal" } },
	{ CGOS_TEMP_BOARD, 0, 85000, 35000, { "acpitz", "pch_*", "nct*", "it87*" } },
};

static int initCount, boardOpen;

/* Reads the first line of dir/file into buf; 0 when absent. */
static int readLine(const char *dir, const char *file, char *buf, int size)
{
	char path[512];
	FILE *f;
	int ok;

	snprintf(path, sizeof path, "%s/%s", dir, file);
	if (!(f = fopen(path, "r")))
		return 0;
	ok = fgets(buf, size, f) != NULL;
	fclose(f);
	if (ok)
		buf[strcspn(buf, "\n")] = 0;
	return ok;
}

/* The temperature of the first hwmon chip or thermal zone named like the sensor, else steady. */
static uint32_t readTemperature(int unit)
{
	static const char *const places[2][3] = {
		{ "/sys/class/hwmon/hwmon*", "name", "temp1_input" },
		{ "/sys/class/thermal/thermal_zone*", "type", "temp" },
	};
	char name[64], value[32];
	uint32_t mC = sensors[unit].steady;
	int p, n, found = 0;
	size_t i;
	glob_t g;

	for (p = 0; p < 2 && !found; p++) {
		if (glob(places[p][0], 0, NULL, &g) != 0)
			continue;
		for (i = 0; i < g.gl_pathc && !found; i++)
			for (n = 0; sensors[unit].names[n] && !found; n++)
				if (readLine(g.gl_pathv[i], places[p][1], name, sizeof name)
					&& fnmatch(sensors[unit].names[n], name, 0) == 0
					&& readLine(g.gl_pathv[i], places[p][2], value, sizeof value)) {
					sscanf(value, "%u", &mC);
					found = 1;
				}
		globfree(&g);
	}
	return mC;
}

static int isBoard(uint32_t hCgos)
{
	return boardOpen && hCgos == BOARD_HANDLE;
}

int CgosLibInitialize(void)
{
	initCount++;
	return 1;
}

int CgosLibUninitialize(void)
{
	if (initCount == 0)
		return 0;
	if (--initCount == 0)
		boardOpen = 0;
	return 1;
}

int CgosBoardOpen(uint32_t dwClass, uint32_t dwNum, uint32_t dwFlags, uint32_t *phCgos)
{
	if (initCount == 0 || dwNum != 0 || (dwClass != 0 && !(dwClass & CGOS_BOARD_CLASS_CPU)))
		return 0;
	boardOpen = 1;
	*phCgos = BOARD_HANDLE;
	return 1;
}

int CgosBoardClose(uint32_t hCgos)
{
	if (!isBoard(hCgos))
		return 0;
	boardOpen = 0;
	return 1;
}

int CgosBoardGetInfo(uint32_t hCgos, CGOSBOARDINFO *pBoardInfo)
{
	if (!isBoard(hCgos) || pBoardInfo->dwSize < sizeof *pBoardInfo)
		return 0;
	memset(&pBoardInfo->dwFlags, 0, sizeof *pBoardInfo - sizeof pBoardInfo->dwSize);
	if (!readLine("/sys/class/dmi/id", "board_name", pBoardInfo->szBoard, sizeof pBoardInfo->szBoard))
		strcpy(pBoardInfo->szBoard, "Linux host");
	readLine("/sys/class/dmi/id", "board_vendor", pBoardInfo->szManufacturer,
		sizeof pBoardInfo->szManufacturer);
	pBoardInfo->dwClasses = CGOS_BOARD_CLASS_CPU;
	pBoardInfo->dwPrimaryClass = CGOS_BOARD_CLASS_CPU;
	return 1;
}

uint32_t CgosTemperatureCount(uint32_t hCgos)
{
	return isBoard(hCgos) ? 2 : 0;
}

int CgosTemperatureGetInfo(uint32_t hCgos, uint32_t dwUnit, CGOSTEMPERATUREINFO *pInfo)
{
	if (!isBoard(hCgos) || dwUnit > 1 || pInfo->dwSize < sizeof *pInfo)
		return 0;
	memset(&pInfo->dwType, 0, sizeof *pInfo - sizeof pInfo->dwSize);
	pInfo->dwType = sensors[dwUnit].type;
	pInfo->dwMin = sensors[dwUnit].min;
	pInfo->dwMax = sensors[dwUnit].max;
	return 1;
}

int CgosTemperatureGetCurrent(uint32_t hCgos, uint32_t dwUnit, uint32_t *pdwSetting,
	uint32_t *pdwStatus)
{
	if (!isBoard(hCgos) || dwUnit > 1)
		return 0;
	*pdwSetting = readTemperature(dwUnit);
	*pdwStatus = CGOS_SENSOR_ACTIVE | (*pdwSetting > sensors[dwUnit].max ? CGOS_SENSOR_ALARM : 0);
	return 1;
}
