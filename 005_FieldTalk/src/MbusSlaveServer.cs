/*
 * Wraps a native slave-protocol object, referenced by the handle in mbusHdl, and forwards each
 * public call to an export of mbusslave.net.dll together with that handle. mbusHdl starts as
 * IntPtr.Zero, and the field and the only constructor are internal, so only types in this assembly
 * can derive from the class and supply a handle. addDataTable hands a data table's callback
 * delegates to the native side, and serverLoop and shutdownServer drive the server. Dispose or the
 * finalizer destroys the native object and then clears the handle.
 */
using System;
using System.Runtime.InteropServices;

namespace FieldTalk {
	
	public abstract class MbusSlaveServer : System.IDisposable {
		#region Declarations

		/// <summary>
		/// Native handle passed as the first argument to every instance call into
		/// mbusslave.net.dll. It is reset to IntPtr.Zero once the protocol object has been
		/// destroyed.
		/// </summary>
		internal IntPtr mbusHdl = IntPtr.Zero;
		/// <summary>
		/// Set by Dispose(bool) so that mbusSlave_destroyProtocol runs at most once per instance.
		/// </summary>
		internal bool   disposed = false;

		#endregion
		#region Native methodes

        [DllImport("kernel32.dll", EntryPoint="LoadLibrary")]
        private static extern IntPtr LoadLibraryWin32(string dllName);
        [DllImport("coredll.dll", EntryPoint="LoadLibrary")]
        private static extern IntPtr LoadLibraryWinCE(string dllName);
		
        [DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_destroyProtocol(IntPtr mbusHdl);
		        
		/// <summary>
		/// Registers ten delegates for one slave address in a single call. addDataTable returns the
		/// int result to its caller unchanged.
		/// </summary>
		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_configureCallbacks(IntPtr mbusHdl, int slaveAddr,
            ReadHoldingRegistersTableDel readHoldingRegistersTableVar,
            WriteHoldingRegistersTableDel writeHoldingRegistersTableVar,
            ReadInputRegistersTableDel readInputRegistersTableVar,
            ReadCoilsTableDel readCoilsTableVar,
            WriteCoilsTableDel writeCoilsTableVar,
            ReadInputDiscretesTableDel readInputDiscretesTableVar,
            ReadEnronRegistersTableDel readEnronRegistersTableVar,
            WriteEnronRegistersTableDel writeEnronRegistersTableVar,
			ReadExceptionStatusDel readExceptionStatusVar,
			TimeOutHandlerDel timeOutHandlerVar);
			
        [DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_serverLoop(IntPtr mbusHdl);
		        
		[DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_shutdownServer(IntPtr mbusHdl);
		        
		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_isStarted(IntPtr mbusHdl);
		        
        [DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_getConnectionStatus(IntPtr mbusHdl);
        
		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_getTimeout(IntPtr mbusHdl);
        
        [DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_setTimeout(IntPtr mbusHdl, int timeOut);
        
		[DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_enableExceptionReplies(IntPtr mbusHdl);
		
		[DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_disableExceptionReplies(IntPtr mbusHdl);
		
		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_getTotalCounter(IntPtr mbusHdl);
		
		[DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_resetTotalCounter(IntPtr mbusHdl);
		
		[DllImport ("mbusslave.net.dll")]
		private static extern int mbusSlave_getSuccessCounter(IntPtr mbusHdl);
		
		[DllImport ("mbusslave.net.dll")]
		private static extern void mbusSlave_resetSuccessCounter(IntPtr mbusHdl);
        
        /// <summary>
        /// Returns a pointer to a UTF-16 string, which getPackageVersion reads with
        /// Marshal.PtrToStringUni.
        /// </summary>
        [DllImport ("mbusslave.net.dll")]
		private static extern IntPtr mbusSlave_getPackageVersion();
        
		[DllImport ("mbusslave.net.dll")]
		private static extern IntPtr mbusSlave_getErrorText(int errCode);
		#endregion
		#region Public API
		
		/// <summary>
		/// Property form of getTimeout and setTimeout. The setter discards the int result that
		/// setTimeout returns.
		/// </summary>
		public int timeout {
			set { setTimeout(value); }
			get { return getTimeout(); }
		}
		
		public void Dispose() {
			Dispose(true);
			GC.SuppressFinalize(this); // instructs GC not to call the Finalize() method
		}
		internal MbusSlaveServer() {
		}
        /// <summary>
        /// The explicit and finalizer paths both destroy the native object, because it is unmanaged
        /// memory. The disposing flag is never read.
        /// </summary>
        private void Dispose(bool disposing) {
 			if(!this.disposed) { // don't dispose multiple times
 				mbusSlave_destroyProtocol(mbusHdl);
 				mbusHdl = IntPtr.Zero;
 			}
			disposed = true;
		}

		/// <summary>
		/// Runs only if Dispose was not called, because Dispose suppresses finalization.
		/// </summary>
		~MbusSlaveServer() {
			Dispose(false);
		}
		
        /// <summary>
        /// Reads the ten delegate fields from dataTable and passes them with the slave address to
        /// native code. The configure result code is returned unchanged.
        /// </summary>
        public int addDataTable(int slaveAddr, MbusDataTableInterface dataTable) {
            return mbusSlave_configureCallbacks(mbusHdl, slaveAddr,
                dataTable.readHoldingRegistersTableVar,
                dataTable.writeHoldingRegistersTableVar,
                dataTable.readInputRegistersTableVar,
                dataTable.readCoilsTableVar,
                dataTable.writeCoilsTableVar,
                dataTable.readInputDiscretesTableVar,
                dataTable.readEnronRegistersTableVar,
                dataTable.writeEnronRegistersTableVar,
				dataTable.readExceptionStatusVar,
				dataTable.timeOutHandlerVar);
        }
        /// <summary>
        /// Returns the native result code unchanged. isStarted and getConnectionStatus report the
        /// server's state separately.
        /// </summary>
        public int serverLoop() {
            return mbusSlave_serverLoop(mbusHdl);
        }
        /// <summary>
        /// Maps the native int to bool, so any nonzero value, such as 1 or -1, means true.
        /// </summary>
        public bool isStarted() {
            return 0 != mbusSlave_isStarted(mbusHdl);
        }
        public void shutdownServer() {
			mbusSlave_shutdownServer(mbusHdl);
        }
        public bool getConnectionStatus() {
            return 0 != mbusSlave_getConnectionStatus(mbusHdl);
        }
        public int setTimeout(int timeOut) {
            return mbusSlave_setTimeout(mbusHdl, timeOut);
        }
        public int getTimeout() {
            return mbusSlave_getTimeout(mbusHdl);
        }
		/// <summary>
		/// The counter reads and resets map one-to-one onto native calls with no managed caching.
		/// </summary>
		public int getTotalCounter() {
			return mbusSlave_getTotalCounter(mbusHdl);
		}
		public void resetTotalCounter() {
			mbusSlave_resetTotalCounter(mbusHdl);
		}
		public int getSuccessCounter() {
			return mbusSlave_getSuccessCounter(mbusHdl);
		}
		public void resetSuccessCounter() {
			mbusSlave_resetSuccessCounter(mbusHdl);
		}
		/// <summary>
		/// Static and handle-free, so it never touches mbusHdl. It converts the returned UTF-16
		/// pointer into a managed string.
		/// </summary>
		public static string getBusProtocolErrorText(int errCode) {
			return(Marshal.PtrToStringUni(mbusSlave_getErrorText(errCode)));
		}
		public static string getPackageVersion() {
			return (Marshal.PtrToStringUni(mbusSlave_getPackageVersion()));
		}
		#endregion
	}
}
