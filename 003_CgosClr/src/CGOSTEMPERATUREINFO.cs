using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Temperature sensor information (limits in 1/1000 degrees Celsius).
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSTEMPERATUREINFO
    {
        public uint dwSize;
        public uint dwType;
        public uint dwFlags;
        public uint dwAlarm;
        public uint dwRes;
        public uint dwMin;
        public uint dwMax;
        public uint dwAlarmHi;
        public uint dwHystHi;
        public uint dwAlarmLo;
        public uint dwHystLo;

        public CGOSTEMPERATUREINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
