using System;
using System.Runtime.InteropServices;

namespace FieldTalk {

	/// <summary>
	/// Modbus TCP slave. The constructor does nothing: the engine is created by the first setPort
	/// or startupServer, so an instance can be built before anything is started. Use setPort first.
	/// </summary>
	public class MbusTcpSlaveProtocol : MbusSlaveServer {
		#region Native methodes

		[DllImport ("mbusslave.net.dll")]
		private static extern IntPtr mbusSlave_createTcpProtocol();

		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_setPort(IntPtr mbusHdl, int portNo);

		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_startupServer(IntPtr mbusHdl);

		#endregion
		#region Public API

		/// <summary>
		/// Sets the TCP port listened on by the next startupServer (not while started).
		/// </summary>
		public int setPort(int portNo) {
			if (mbusHdl == IntPtr.Zero)
				mbusHdl = mbusSlave_createTcpProtocol();
			return mbusSlave_setPort(mbusHdl, portNo);
		}
		/// <summary>
		/// Listens on the port set, on every address; serverLoop then serves the masters.
		/// </summary>
		public int startupServer() {
			if (mbusHdl == IntPtr.Zero)
				mbusHdl = mbusSlave_createTcpProtocol();
			return mbusSlave_startupServer(mbusHdl);
		}

		#endregion
	}
}
