using System.Runtime.InteropServices;

namespace CgosClr
{
    /// <summary>
    /// VGA (flat panel) information.
    /// </summary>
    [StructLayout(LayoutKind.Sequential)]
    public class CGOSVGAINFO
    {
        public uint dwSize;
        public uint dwType;
        public uint dwFlags;
        public uint dwNativeWidth;
        public uint dwNativeHeight;
        public uint dwRequestedWidth;
        public uint dwRequestedHeight;
        public uint dwRequestedBpp;
        public uint dwMaxBacklight;
        public uint dwMaxContrast;

        public CGOSVGAINFO()
        {
            dwSize = (uint)Marshal.SizeOf(this);
        }
    }
}
