using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Voltage sensor information.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSVOLTAGEINFO
    {
        public uint dwSize;
        public uint dwType;
        public uint dwNom;
        public uint dwFlags;
        public uint dwAlarm;
        public uint dwRes;
        public uint dwMin;
        public uint dwMax;
        public uint dwAlarmHi;
        public uint dwHystHi;
        public uint dwAlarmLo;
        public uint dwHystLo;

        public CGOSVOLTAGEINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
