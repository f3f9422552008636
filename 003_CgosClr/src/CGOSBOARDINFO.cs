using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Static board information. The two dates are CGOSTIME values: year, month, day of week, day,
    /// hour, minute, second, milliseconds.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Ansi)]
    public class CGOSBOARDINFO
    {
        public uint dwSize;
        public uint dwFlags;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 16)]
        public string szReserved;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 16)]
        public string szBoard;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 16)]
        public string szBoardSub;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 16)]
        public string szManufacturer;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public ushort[] stManufacturingDate = new ushort[8];
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 8)]
        public ushort[] stLastRepairDate = new ushort[8];
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 16)]
        public string szSerialNumber;
        public ushort wProductRevision;
        public ushort wSystemBiosRevision;
        public ushort wBiosInterfaceRevision;
        public ushort wBiosInterfaceBuildRevision;
        public uint dwClasses;
        public uint dwPrimaryClass;
        public uint dwRepairCounter;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 20)]
        public string szPartNumber;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 20)]
        public string szEAN;
        public uint dwManufacturer;

        public CGOSBOARDINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
