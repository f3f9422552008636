using System;
using System.Text;
using System.Runtime.InteropServices;

namespace CgosClr
{
    public class Cgos
    {
        /// <summary>                                                        
        /// Version 1.2 (16.08.2005)                                         
        /// </summary>                                                       
        public static uint CgosLibVersionMajor = 0x01;
        /// <summary>
        /// Version 1.2 (16.08.2005)
        /// </summary>
        public static uint CgosLibVersionMinor = 0x02;

        /// <summary>
        /// Version 1.2 (16.08.2005)
        /// </summary>
        public static uint CgosLibVersion = (CgosLibVersionMajor << 24) +
                                            (CgosLibVersionMinor << 16);

        /// <summary>
        /// Board manufacturing ID number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_LEN_ID_STRING = 7;
        /// <summary>
        /// The size is larger than the maximum length, 16 against 7, so a buffer of this size holds
        /// the longest ID with room left over for a terminator.
        /// </summary>
        public static uint CGOS_BOARD_MAX_SIZE_ID_STRING = 16;

        /// <summary>
        /// Board manufacturing serial number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_LEN_SERIAL_STRING = 12;
        /// <summary>
        /// The size is larger than the maximum length, 16 against 12, so a serial buffer of this
        /// size keeps at least four bytes beyond the longest serial number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_SIZE_SERIAL_STRING = 16;

        /// <summary>
        /// Board manufacturer part number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_LEN_PART_STRING = 16;
        /// <summary>
        /// The size is larger than the maximum length, 20 against 16, so a part-number buffer of
        /// this size keeps four bytes beyond the longest part number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_SIZE_PART_STRING = 20;

        /// <summary>
        /// European article number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_LEN_EAN_STRING = 13;
        /// <summary>
        /// The size is larger than the maximum length, 20 against 13, so an EAN buffer of this size
        /// keeps seven bytes beyond the longest article number.
        /// </summary>
        public static uint CGOS_BOARD_MAX_SIZE_EAN_STRING = 20;


        /// <summary>
        /// List only CPUs.
        /// </summary>
        public static uint CGOS_BOARD_CLASS_CPU = 0x00000001;

        /// <summary>
        /// List only VGAs.
        /// </summary>
        public static uint CGOS_BOARD_CLASS_VGA = 0x00000002;

        /// <summary>
        /// List only I/O cards.
        /// </summary>
        public static uint CGOS_BOARD_CLASS_IO = 0x00000004;


        /// <summary>
        /// Open default.
        /// </summary>
        public static uint CGOS_BOARD_OPEN_FLAGS_DEFAULT = 0x00000000;

        /// <summary>
        /// Open only primary.
        /// </summary>
        public static uint CGOS_BOARD_OPEN_FLAGS_PRIMARYONLY = 0x00000001;


        /// <summary>
        /// Contrast setting range.
        /// </summary>
        public static uint CGOS_VGA_CONTRAST_MAX = 100;

        /// <summary>
        /// Backlight setting range.
        /// </summary>
        public static uint CGOS_VGA_BACKLIGHT_MAX = 100;


        /// <summary>
        /// Type unknown.
        /// </summary>
        public static uint CGOS_VGA_TYPE_UNKNOWN = 0x00000000;

        /// <summary>
        /// CRT attached.
        /// </summary>
        public static uint CGOS_VGA_TYPE_CRT = 0x00010000;

        /// <summary>
        /// LCD attached.
        /// </summary>
        public static uint CGOS_VGA_TYPE_LCD = 0x00020000;

        /// <summary>
        /// LCD over DVO attached.
        /// </summary>
        public static uint CGOS_VGA_TYPE_LCD_DVO = 0x00020001;

        /// <summary>
        /// LCD over LVDS attached.
        /// </summary>
        public static uint CGOS_VGA_TYPE_LCD_LVDS = 0x00020002;

        /// <summary>
        /// TV attached.
        /// </summary>
        public static uint CGOS_VGA_TYPE_TV = 0x00030000;


        /// <summary>
        /// Type unknown.
        /// </summary>
        public static uint CGOS_STORAGE_AREA_UNKNOWN = 0x00000000;

        /// <summary>
        /// EEPROM.
        /// </summary>
        public static uint CGOS_STORAGE_AREA_EEPROM = 0x00010000;

        /// <summary>
        /// BIOS flash (must not erase).
        /// </summary>
        public static uint CGOS_STORAGE_AREA_FLASH = 0x00020000;

        /// <summary>
        /// CMOS RAM, e.g. battery backed setup data.
        /// </summary>
        public static uint CGOS_STORAGE_AREA_CMOS = 0x00030000;

        /// <summary>
        /// Battery backed volatile RAM.
        /// </summary>
        public static uint CGOS_STORAGE_AREA_RAM = 0x00040000;


        /// <summary>
        /// Type unknown.
        /// </summary>
        public static uint CGOS_I2C_TYPE_UNKNOWN = 0x00000000;

        /// <summary>
        /// Primary I2C bus.
        /// </summary>
        public static uint CGOS_I2C_TYPE_PRIMARY = 0x00010000;

        /// <summary>
        /// SMB bus.
        /// </summary>
        public static uint CGOS_I2C_TYPE_SMB = 0x00020000;

        /// <summary>
        /// DDC bus.
        /// </summary>
        public static uint CGOS_I2C_TYPE_DDC = 0x00030000;


        /// <summary>
        /// Reboot whole PC (default).
        /// </summary>
        public static uint CGOS_WDOG_MODE_REBOOT_PC = 0x00000000;

        /// <summary>
        /// Restart OS only (PC reboot if not possible).
        /// </summary>
        public static uint CGOS_WDOG_MODE_RESTART_OS = 0x00000001;

        /// <summary>
        /// Staged event scheme (use INT, SCI then RST output on HW).
        /// </summary>
        public static uint CGOS_WDOG_MODE_STAGED = 0x00000080;

        /// <summary>
        /// Watchdog disabled.
        /// </summary>
        public static uint CGOS_WDOG_OPMODE_DISABLED = 0x00000000;

        /// <summary>
        /// Issuing watchdog cannot be trigerred only, no events.
        /// </summary>
        public static uint CGOS_WDOG_OPMODE_ONETIME_TRIG = 0x00000001;

        /// <summary>
        /// Make sure the issuing application is resident and trigger WD
        /// periodically OR underlaying OS will be reset.
        /// </summary>
        public static uint CGOS_WDOG_OPMODE_SINGLE_EVENT = 0x00000002;

        /// <summary>
        /// Underlaying OS will be reset periodically either.
        /// Make sure the issuing application is resident and trigger WD
        /// periodically OR underlaying OS will be reset.
        /// </summary>
        public static uint CGOS_WDOG_OPMODE_EVENT_REPEAT = 0x00000003;


        /// <summary>
        /// Interrupt event.
        /// </summary>
        public static uint CGOS_WDOG_EVENT_INT = 0x00000000;

        /// <summary>
        /// SCI event.
        /// </summary>
        public static uint CGOS_WDOG_EVENT_SCI = 0x00000001;

        /// <summary>
        /// Rebooting event.
        /// </summary>
        public static uint CGOS_WDOG_EVENT_RST = 0x00000002;

        /// <summary>
        /// Board level reset button event.
        /// </summary>
        public static uint CGOS_WDOG_EVENT_BTN = 0x00000003;

        /// <summary>
        /// Maximum number of events configurable in staged mode.
        /// </summary>
        public static uint CGOS_WDOG_EVENT_MAX_STAGES = 0x00000003;


        /// <summary>
        /// Type unknown.
        /// </summary>
        public static uint CGOS_WDOG_TYPE_UNKNOWN = 0x00000000;

        /// <summary>
        /// Board level.
        /// </summary>
        public static uint CGOS_WDOG_TYPE_BC = 0x00020000;

        /// <summary>
        /// Chipset.
        /// </summary>
        public static uint CGOS_WDOG_TYPE_CHIPSET = 0x00030000;


        /// <summary>
        /// CPU temperature.
        /// </summary>
        public static uint CGOS_TEMP_CPU = 0x00010000;

        /// <summary>
        /// Box temperature.
        /// </summary>
        public static uint CGOS_TEMP_BOX = 0x00020000;

        /// <summary>
        /// Environment temperature.
        /// </summary>
        public static uint CGOS_TEMP_ENV = 0x00030000;

        /// <summary>
        /// Board temperature.
        /// </summary>
        public static uint CGOS_TEMP_BOARD = 0x00040000;

        /// <summary>
        /// Backplane temperature.
        /// </summary>
        public static uint CGOS_TEMP_BACKPLANE = 0x00050000;

        /// <summary>
        /// Chipset temperature.
        /// </summary>
        public static uint CGOS_TEMP_CHIPSETS = 0x00060000;

        /// <summary>
        /// Graphics chipset temperature.
        /// </summary>
        public static uint CGOS_TEMP_VIDEO = 0x00070000;

        /// <summary>
        /// Other temperatures.
        /// </summary>
        public static uint CGOS_TEMP_OTHER = 0x00080000;


        /// <summary>
        /// CPU cooler.
        /// </summary>
        public static uint CGOS_FAN_CPU = 0x00010000;

        /// <summary>
        /// Box cooler.
        /// </summary>
        public static uint CGOS_FAN_BOX = 0x00020000;

        /// <summary>
        /// Env cooler.
        /// </summary>
        public static uint CGOS_FAN_ENV = 0x00030000;

        /// <summary>
        /// Chipset cooler.
        /// </summary>
        public static uint CGOS_FAN_CHIPSET = 0x00040000;

        /// <summary>
        /// Graphics chipset cooler.
        /// </summary>
        public static uint CGOS_FAN_VIDEO = 0x00050000;

        /// <summary>
        /// Other coolers.
        /// </summary>
        public static uint CGOS_FAN_OTHER = 0x00060000;


        /// <summary>
        /// CPU core voltage.
        /// </summary>
        public static uint CGOS_VOLTAGE_CPU = 0x00010000;

        /// <summary>
        /// Main power supply.
        /// </summary>
        public static uint CGOS_VOLTAGE_DC = 0x00020000;

        /// <summary>
        /// Standby power supply.
        /// </summary>
        public static uint CGOS_VOLTAGE_DC_STANDBY = 0x00030000;

        /// <summary>
        /// CMOS battery.
        /// </summary>
        public static uint CGOS_VOLTAGE_BAT_CMOS = 0x00040000;

        /// <summary>
        /// Power supply battery.
        /// </summary>
        public static uint CGOS_VOLTAGE_BAT_POWER = 0x00050000;

        /// <summary>
        /// Emergency AC power supply.
        /// </summary>
        public static uint CGOS_VOLTAGE_AC = 0x00060000;

        /// <summary>
        /// Other voltages.
        /// </summary>
        public static uint CGOS_VOLTAGE_OTHER = 0x00070000;

        /// <summary>
        ///  5 V generated in system normal state.
        /// </summary>
        public static uint CGOS_VOLTAGE_5V_S0 = 0x00080000;

        /// <summary>
        /// 5 V generated in system off state (e.g. WLAN, WOL, etc.)
        /// </summary>
        public static uint CGOS_VOLTAGE_5V_S5 = 0x00090000;

        /// <summary>
        /// 3.3 V generated in system normal state
        /// </summary>
        public static uint CGOS_VOLTAGE_33V_S0 = 0x000A0000;

        /// <summary>
        /// 3.3 V generated in system off state (e.g. WLAN, WOL, etc.)
        /// </summary>
        public static uint CGOS_VOLTAGE_33V_S5 = 0x000B0000;

        /// <summary>
        /// Core voltage A
        /// </summary>
        public static uint CGOS_VOLTAGE_VCOREA = 0x000C0000;

        /// <summary>
        /// Core voltage B
        /// </summary>
        public static uint CGOS_VOLTAGE_VCOREB = 0x000D0000;



        /// <summary>
        /// Bit 0: Sensor active.
        /// </summary>
        public static uint CGOS_SENSOR_ACTIVE = 0x00000001;

        /// <summary>
        /// Bit 1: Threshold alarm.
        /// </summary>
        public static uint CGOS_SENSOR_ALARM = 0x00000002;

        /// <summary>
        /// Bit 2: Sensor broken.
        /// </summary>
        public static uint CGOS_SENSOR_BROKEN = 0x00000004;

        /// <summary>
        /// Bit 3: Short circuit to GND
        /// </summary>
        public static uint CGOS_SENSOR_SHORTCIRCUIT = 0x00000008;


        /// <summary>
        /// Performance throttling setting.
        /// </summary>
        public static uint CGOS_CPU_PERF_THROTTLING = 0x00000001;

        /// <summary>
        /// Performance frequency setting.
        /// </summary>
        public static uint CGOS_CPU_PERF_FREQUENCY = 0x00000002;


    	/// <summary>
    	/// Get version.
    	/// </summary>
    	/// <returns>Version number</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint  CgosLibGetVersion( );

        /// <summary>
        /// Initialize CGOS library.
        /// </summary>
        /// <returns>Status</returns>
	    [DllImport("Cgos.dll")]
	    public static extern bool CgosLibInitialize();

        /// <summary>
        /// Uninitialises the API and releases all resources.
        /// </summary>
        /// <returns>Status</returns>
	    [DllImport("Cgos.dll")]
	    public static extern bool CgosLibUninitialize();

        /// <summary>
        /// Checks whether the driver is available and
        /// properly installed.
        /// </summary>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosLibIsAvailable();

        /// <summary>
        /// Installs or removes the driver.
        /// 
        /// Note: This function must be called with admin privileges.
        /// </summary>
        /// <param name="install">Install or uninstall option</param>
        /// <returns>Status</returns>
        [DllImport("Cgos.dll")]
        public static extern bool CgosLibInstall(uint install);

        /// <summary>
        /// Returns the driver version.
        /// </summary>
        /// <returns>Driver version</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosLibGetDrvVersion();

        /// <summary>
        /// Gets the code of last error occured.
        /// </summary>
        /// <returns>Error code of last error</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosLibGetLastError();

        /// <summary>
        /// Sets the address of the error return variable.
        /// </summary>
        /// <param name="pErrNo">Address of the return variable.</param>
        /// <returns>Status</returns>
	    [DllImport("Cgos.dll")]
	    public static extern bool   CgosLibSetLastErrorAddress( ref uint pErrNo );

        /// <summary>
        /// Closes a board previously opened by CgosBoardOpen.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <returns>Status</returns>
	    [DllImport("Cgos.dll")]
	    public static extern bool CgosBoardClose(uint hCgos);

        /// <summary>
        /// Returns the number of boards matching a certain device class.
        /// </summary>
        /// <param name="dwClass">Device class mask</param>
        /// <param name="dwFlags">Open flags</param>
        /// <returns>Device count</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosBoardCount(uint dwClass, uint dwFlags);
	
        /// <summary>
        /// Obtains a handle to a board.
        /// </summary>
        /// <param name="dwClass">Device class mask</param>
        /// <param name="dwNum">Device list index</param>
        /// <param name="dwFlags">Open flags</param>
        /// <param name="phCgos">Pointer to a any integer to receive handle</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardOpen(uint dwClass, uint dwNum, uint dwFlags, ref uint phCgos);
   
        /// <summary>
        /// Boot counter indicates number of OS startups done.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="pdwCount">Boot counter</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardGetBootCounter(uint hCgos, ref uint pdwCount);

        /// <summary>
        /// Running time meter indicates the operating time in hours.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="pdwCount">Running time meter</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardGetRunningTimeMeter(uint hCgos, ref uint pdwCount);


    	/// <summary>
    	/// Returns the number of VGA attached. 
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <returns>Vga count</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosVgaCount(uint hCgos);

    	/// <summary>
    	/// Gets the contrast of unit in a device. 
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Ponit to contrast</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaGetContrast(uint hCgos, uint dwUnit, ref uint pdwSetting);
    
    	/// <summary>
    	/// Sets the contrast of unit in a device. 
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">New contrast</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaSetContrast(uint hCgos, uint dwUnit, uint dwSetting);

    	/// <summary>
    	///  Gets the contrast enable flag of unit in a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Pointer to contrast enable flag</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaGetContrastEnable(uint hCgos, uint dwUnit, ref uint pdwSetting);
    
    	/// <summary>
    	/// Sets the contrast enable of unit in a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">0 disables contrast control, ctherwise enables.</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaSetContrastEnable(uint hCgos, uint dwUnit, uint dwSetting);

    	/// <summary>
    	/// Gets the backlight of unit in a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Pointer to backlight</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaGetBacklight(uint hCgos, uint dwUnit, ref uint pdwSetting);

    	/// <summary>
    	///  Sets the backlight of unit in a device
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">New setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaSetBacklight(uint hCgos, uint dwUnit, uint dwSetting);

    	/// <summary>
    	///  Gets the backlight enable flag of unit in a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Pointer to backlight flag</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaGetBacklightEnable(uint hCgos, uint dwUnit, ref uint pdwSetting);

    	/// <summary>
    	/// Sets the backlight enable of unit in a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">0 disables backlight, otherwise enables</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVgaSetBacklightEnable(uint hCgos, uint dwUnit, uint dwSetting);

        /// <summary>
        /// Retrieves information of an VGA.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Unit</param>
        /// <param name="pInfo">Vga infomation</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosVgaGetInfo(uint hCgos, uint dwUnit, [In, Out] CGOSVGAINFO pInfo);

    	/// <summary>
    	/// Returns the number of storage areas on a device or underlaying carrier.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <returns>Number of storeage areas</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosStorageAreaCount(uint hCgos, uint dwUnit);

    	/// <summary>
    	/// Returns the type of an underlaying storage area block.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <returns>Storage type</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosStorageAreaType(uint hCgos, uint dwUnit);
    
    	/// <summary>
    	///  Returns the size of an underlaying storage area block.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <returns>Storage size</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosStorageAreaSize(uint hCgos, uint dwUnit);
    
    	/// <summary>
    	/// Returns the management block size of an underlaying storage area block.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <returns>Storage size</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosStorageAreaBlockSize(uint hCgos, uint dwUnit);
    
    	/// <summary>
    	///  Reads bytes from a storage area.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwOffset">Offset</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaRead(uint hCgos, uint dwUnit, uint dwOffset, ref byte pBytes, uint dwLen);

    	/// <summary>
    	/// Writes bytes to a storage area.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwOffset">Offset</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaWrite(uint hCgos, uint dwUnit, uint dwOffset, ref byte pBytes, uint dwLen);

    	/// <summary>
    	/// Erases an adjacent number of storage cells (if supported), otherwise fills the cells with 0xFF.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwOffset">Offset</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaErase(uint hCgos, uint dwUnit, uint dwOffset, uint dwLen);

    	/// <summary>
    	/// Returns percentage of erase status of a particular range (if suported).
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwOffset">Offset</param>
    	/// <param name="dwLen">Length</param>
    	/// <param name="lpStatus">Status</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaEraseStatus(uint hCgos, uint dwUnit, uint dwOffset, uint dwLen, ref uint lpStatus);

    	/// <summary>
    	/// Enables locking protection against overwriting.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwFlags">Flags</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaLock(uint hCgos, uint dwUnit, uint dwFlags, ref byte pBytes, uint dwLen);

    	/// <summary>
    	/// Disables locking protection against overwriting.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwFlags">Flags</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaUnlock(uint hCgos, uint dwUnit, uint dwFlags, ref byte pBytes, uint dwLen);

    	/// <summary>
    	/// Queries for locking status of specified storage area.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwFlags">Flags</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosStorageAreaIsLocked(uint hCgos, uint dwUnit, uint dwFlags);

        /// <summary>
        /// Returns the number of I2C interface available on a device.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <returns>Interface number</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosI2CCount(uint hCgos);

        /// <summary>
        /// Returns the type of an underlaying I2C interface.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I2C interface</param>
        /// <returns>Interface type</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosI2CType(uint hCgos, uint dwUnit);

        /// <summary>
        /// Checks if an underlaying I2C interface is available.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I2C interface</param>
        /// <returns>Satus</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosI2CIsAvailable(uint hCgos, uint dwUnit);

    	/// <summary>
    	/// Reads bytes from an I2C device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="bAddr">Address</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosI2CRead(uint hCgos, uint dwUnit, byte bAddr, ref byte pBytes,uint dwLen);

    	/// <summary>
    	/// Writes bytes to an I2C device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="bAddr">Address</param>
    	/// <param name="pBytes">Bytes</param>
    	/// <param name="dwLen">Length</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosI2CWrite(uint hCgos, uint dwUnit, byte bAddr, ref byte pBytes,uint dwLen);

    	/// <summary>
    	/// Read a data byte from an I2C device to a 16 bit register.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="bAddr">Address</param>
    	/// <param name="wReg">Register</param>
    	/// <param name="pDataByte">Data</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosI2CReadRegister(uint hCgos, uint dwUnit, byte bAddr, ushort wReg , ref byte pDataByte);

    	/// <summary>
    	/// Write a data byte to an I2C device to a 16 bit register.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="bAddr">Address</param>
    	/// <param name="wReg">Register</param>
    	/// <param name="bData">Data</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosI2CWriteRegister(uint hCgos, uint dwUnit, byte bAddr, ushort wReg, byte bData);

    	/// <summary>
    	/// Combined write-read I2C access.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="bAddr">Address</param>
    	/// <param name="pBytesWrite">Write bytes</param>
    	/// <param name="dwLenWrite">Length of write bytes</param>
    	/// <param name="pBytesRead">Read bytes</param>
    	/// <param name="dwLenRead">Length of read bytes</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosI2CWriteReadCombined(uint hCgos, uint dwUnit, byte bAddr, ref byte pBytesWrite,uint dwLenWrite, ref byte pBytesRead,uint dwLenRead);

    	/// <summary>
    	/// Returns number of digital input/output banks on a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <returns>Number of digital input/output banks</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosIOCount(uint hCgos);

    	/// <summary>
    	/// Checks whether an I/O bank is available.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">I/O bank</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosIOIsAvailable(uint hCgos, uint dwUnit);

        /// <summary>
        /// Reads bits from a digital I/O bank.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I/O bank</param>
        /// <param name="pdwData">Data</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosIORead(uint hCgos, uint dwUnit, ref uint pdwData);

        /// <summary>
        /// Writes bits to a digital I/O bank.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I/O bank</param>
        /// <param name="dwData">Data</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosIOWrite(uint hCgos, uint dwUnit, uint dwData);

    	/// <summary>
    	/// Bits: ((x ^ m) &amp; a) ^ b;
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">I/O bank</param>
    	/// <param name="dwXorMask1">XorMask1</param>
    	/// <param name="dwAndMask">AndMask</param>
    	/// <param name="dwXorMask2">XorMask2</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosIOXorAndXor(uint hCgos, uint dwUnit, uint dwXorMask1, uint dwAndMask, uint dwXorMask2);

        /// <summary>
        /// Reads the data direction control mask bit to configure IOs to input or output direction.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I/O bank</param>
        /// <param name="pdwData">Data</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosIOGetDirection(uint hCgos, uint dwUnit, ref uint pdwData);

        /// <summary>
        /// Configures a digital I/O bank to input or output with mask bits of data parameter.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I/O bank</param>
        /// <param name="dwData">Data</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosIOSetDirection(uint hCgos, uint dwUnit, uint dwData);

    	/// <summary>
    	/// Reads direcion control capabilities of specified IO bank.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">I/O bank</param>
    	/// <param name="pdwInputs">Input mask</param>
    	/// <param name="pdwOutputs">Output mask</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosIOGetDirectionCaps(uint hCgos, uint dwUnit, ref uint pdwInputs, ref uint pdwOutputs);

        /// <summary>
        /// Returns the number of watchdogs on a device or underlaying carrier.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <returns>Number of watch dogs</returns>
		[DllImport("Cgos.dll")]
        public static extern uint CgosWDogCount(uint hCgos);

        /// <summary>
        /// Checks whether a watchdog is available.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogIsAvailable(uint hCgos, uint dwUnit);

        /// <summary>
        /// Watchdog trigger.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogTrigger(uint hCgos, uint dwUnit);

        /// <summary>
        /// Retrieves the watchdog configuration.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <param name="pConfig">Watch dog configuration</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogGetConfigStruct(uint hCgos, uint dwUnit, [In, Out] CGOSWDCONFIG pConfig);

        /// <summary>
        /// Sets the watchdog configuration.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <param name="pConfig">Watch dog configuration</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogSetConfigStruct(uint hCgos, uint dwUnit, [In] CGOSWDCONFIG pConfig);

        /// <summary>
        /// Sets the watchdog configuration.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <param name="timeout">Time out value</param>
        /// <param name="delay">Delay value</param>
        /// <param name="mode">Work mode</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogSetConfig(uint hCgos, uint dwUnit, uint timeout, uint delay, uint mode);

        /// <summary>
        /// Switches a watchdog into disabled mode.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogDisable(uint hCgos, uint dwUnit);

        /// <summary>
        /// Queries the watchdog infomation.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">Watch dog</param>
        /// <param name="pInfo">Watch dog infomation</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosWDogGetInfo(uint hCgos, uint dwUnit, [In, Out] CGOSWDINFO pInfo);


    	/// <summary>
    	/// Gets the current performance setting in a SpdSpeedStep unit.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Performace setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosPerformanceGetCurrent(uint hCgos, uint dwUnit, ref uint pdwSetting);

    	/// <summary>
    	/// Sets the current performance state in a unit.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">Performace setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosPerformanceSetCurrent(uint hCgos, uint dwUnit, uint dwSetting);

    	/// <summary>
    	/// Gets default setting in a SpdSpeedStep unit.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Performace setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosPerformanceGetPolicyCaps(uint hCgos, uint dwUnit, ref uint pdwSetting);

    	/// <summary>
    	/// Gets the system Performance throttling settings.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="pdwSetting">Performace setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosPerformanceGetPolicy(uint hCgos, uint dwUnit, ref uint pdwSetting);

    	/// <summary>
    	/// Sets the System performance throttling.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Unit</param>
    	/// <param name="dwSetting">Performace setting</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosPerformanceSetPolicy(uint hCgos, uint dwUnit, uint dwSetting);

    	/// <summary>
    	/// Returns the number of temperature value available on a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <returns>Number of temperature</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosTemperatureCount(uint hCgos);

    	/// <summary>
    	/// Queries static temperature infomation.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">temperature</param>
    	/// <param name="pInfo">infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosTemperatureGetInfo(uint hCgos, uint dwUnit, [In, Out] CGOSTEMPERATUREINFO pInfo);

    	/// <summary>
    	/// Gets the current temperature value in degree celsius.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">temperature</param>
    	/// <param name="pdwSetting">value</param>
    	/// <param name="pdwStatus">status</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosTemperatureGetCurrent(uint hCgos, uint dwUnit, ref uint pdwSetting, ref uint pdwStatus);

    	/// <summary>
    	/// Adjusts the limit values to a temperature sensor (may not be supported by the carrier hardware).
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">temperature</param>
    	/// <param name="pInfo">tempearature infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosTemperatureSetLimits(uint hCgos, uint dwUnit, [In] CGOSTEMPERATUREINFO pInfo);

    	/// <summary>
    	/// Returns the number of fans.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <returns>Number of fans</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosFanCount(uint hCgos);

    	/// <summary>
    	/// Queries static fan device infomation.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Fan</param>
    	/// <param name="pInfo">Infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosFanGetInfo(uint hCgos, uint dwUnit, [In, Out] CGOSFANINFO pInfo);

    	/// <summary>
    	/// Gets the current fan speed in rpm.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Fan</param>
    	/// <param name="pdwSetting">value</param>
    	/// <param name="pdwStatus">status</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosFanGetCurrent(uint hCgos, uint dwUnit, ref uint pdwSetting, ref uint pdwStatus);

    	/// <summary>
    	/// Adjusts the fan alarm limits.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Fan</param>
    	/// <param name="pInfo">Infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosFanSetLimits(uint hCgos, uint dwUnit, [In] CGOSFANINFO pInfo);

    	/// <summary>
    	///  Returns the number of voltage sources available on a device.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <returns>Number of voltage</returns>
    	[DllImport("Cgos.dll")]
    	public static extern uint CgosVoltageCount(uint hCgos);

    	/// <summary>
    	/// Queries static voltage information.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Voltage</param>
    	/// <param name="pInfo">Infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVoltageGetInfo(uint hCgos, uint dwUnit, [In, Out] CGOSVOLTAGEINFO pInfo);

    	/// <summary>
    	/// Gets the current voltage value.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Voltage</param>
    	/// <param name="pdwSetting">value</param>
    	/// <param name="pdwStatus">status</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVoltageGetCurrent(uint hCgos, uint dwUnit, ref uint pdwSetting, ref uint pdwStatus);


    	/// <summary>
    	/// Adjusts the voltage alarm limits.
    	/// </summary>
    	/// <param name="hCgos">Cgos handler</param>
    	/// <param name="dwUnit">Voltage</param>
    	/// <param name="pInfo">Infomation</param>
    	/// <returns>Status</returns>
    	[DllImport("Cgos.dll")]
    	public static extern bool CgosVoltageSetLimits(uint hCgos, uint dwUnit, [In] CGOSVOLTAGEINFO pInfo);

        /// <summary>
        /// Obtains a handle to a board by its unique name.
        /// </summary>
        /// <param name="pszName">Pointer to the board name</param>
        /// <param name="phCgos">Pointer to a uint integer to receive the handle</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardOpenByName(string pszName, ref uint phCgos);

        /// <summary>
        /// Gets dedicated device name specified by a device handle.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="pszName">Name</param>
        /// <param name="dwSize">size of name</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardGetName (uint hCgos, StringBuilder pszName, uint dwSize );

        /// <summary>
        /// Queries static board infomation.
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="pBoardInfo">Board infomation</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosBoardGetInfo(uint hCgos, [In, Out] CGOSBOARDINFO pBoardInfo);

        /// <summary>
        /// Retrieves the display name of an I/O channel
        /// </summary>
        /// <param name="hCgos">Cgos handler</param>
        /// <param name="dwUnit">I/O bank</param>
        /// <param name="pszName">Name</param>
        /// <param name="dwSize">size of name</param>
        /// <returns>Status</returns>
		[DllImport("Cgos.dll")]
        public static extern bool CgosIOGetName( uint hCgos, uint dwUnit, StringBuilder pszName, uint dwSize );
    }

}
