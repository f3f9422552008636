using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// Watchdog configuration: timeout, delay, mode and up to three stages of timeout and event.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSWDCONFIG
    {
        public uint dwSize;
        public uint dwTimeout;
        public uint dwDelay;
        public uint dwMode;
        public uint dwOpMode;
        public uint dwStageCount;
        public uint dwStage1Timeout;
        public uint dwStage1Event;
        public uint dwStage2Timeout;
        public uint dwStage2Event;
        public uint dwStage3Timeout;
        public uint dwStage3Event;

        public CGOSWDCONFIG()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
