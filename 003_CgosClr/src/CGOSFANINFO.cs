using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Fan information.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSFANINFO
    {
        public uint dwSize;
        public uint dwType;
        public uint dwFlags;
        public uint dwAlarm;
        public uint dwSpeedNom;
        public uint dwMin;
        public uint dwMax;
        public uint dwAlarmHi;
        public uint dwHystHi;
        public uint dwAlarmLo;
        public uint dwHystLo;
        public uint dwOutMin;
        public uint dwOutMax;

        public CGOSFANINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
