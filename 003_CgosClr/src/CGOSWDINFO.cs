using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Watchdog information.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSWDINFO
    {
        public uint dwSize;
        public uint dwFlags;
        public uint dwMinTimeout;
        public uint dwMaxTimeout;
        public uint dwMinDelay;
        public uint dwMaxDelay;
        public uint dwOpModes;
        public uint dwMaxStageCount;
        public uint dwEvents;
        public uint dwType;

        public CGOSWDINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
