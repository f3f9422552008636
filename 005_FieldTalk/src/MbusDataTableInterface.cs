using System;
using System.Runtime.InteropServices;

namespace FieldTalk {

	// The engine calls these with FieldTalk's 1-based reference number, a native buffer of refCnt
	// values (one short per register, one byte per bit) and takes a false return as a refusal.
	internal delegate bool ReadHoldingRegistersTableDel(int startRef, IntPtr regArr, int refCnt);
	internal delegate bool WriteHoldingRegistersTableDel(int startRef, IntPtr regArr, int refCnt);
	internal delegate bool ReadInputRegistersTableDel(int startRef, IntPtr regArr, int refCnt);
	internal delegate bool ReadCoilsTableDel(int startRef, IntPtr bitArr, int refCnt);
	internal delegate bool WriteCoilsTableDel(int startRef, IntPtr bitArr, int refCnt);
	internal delegate bool ReadInputDiscretesTableDel(int startRef, IntPtr bitArr, int refCnt);
	internal delegate bool ReadEnronRegistersTableDel(int startRef, IntPtr regArr, int refCnt);
	internal delegate bool WriteEnronRegistersTableDel(int startRef, IntPtr regArr, int refCnt);
	internal delegate byte ReadExceptionStatusDel();
	internal delegate void TimeOutHandlerDel();

	/// <summary>
	/// The data table a slave serves. A subclass overrides the tables it holds; the others refuse,
	/// and the engine answers a refused request with an exception (illegal data address).
	/// </summary>
	public abstract class MbusDataTableInterface {
		#region Declarations

		internal ReadHoldingRegistersTableDel readHoldingRegistersTableVar;
		internal WriteHoldingRegistersTableDel writeHoldingRegistersTableVar;
		internal ReadInputRegistersTableDel readInputRegistersTableVar;
		internal ReadCoilsTableDel readCoilsTableVar;
		internal WriteCoilsTableDel writeCoilsTableVar;
		internal ReadInputDiscretesTableDel readInputDiscretesTableVar;
		// The engine serves no Enron registers, exception status or timeout handler: these stay null.
		internal ReadEnronRegistersTableDel readEnronRegistersTableVar = null;
		internal WriteEnronRegistersTableDel writeEnronRegistersTableVar = null;
		internal ReadExceptionStatusDel readExceptionStatusVar = null;
		internal TimeOutHandlerDel timeOutHandlerVar = null;

		#endregion

		/// <summary>
		/// Only binds the delegates; the table stays referenced by its owner while the server runs.
		/// </summary>
		protected MbusDataTableInterface() {
			readHoldingRegistersTableVar = (startRef, regArr, refCnt) => readRegisters(readHoldingRegistersTable, startRef, regArr, refCnt);
			writeHoldingRegistersTableVar = (startRef, regArr, refCnt) => writeRegisters(writeHoldingRegistersTable, startRef, regArr, refCnt);
			readInputRegistersTableVar = (startRef, regArr, refCnt) => readRegisters(readInputRegistersTable, startRef, regArr, refCnt);
			readCoilsTableVar = (startRef, bitArr, refCnt) => readBits(readCoilsTable, startRef, bitArr, refCnt);
			writeCoilsTableVar = (startRef, bitArr, refCnt) => writeBits(writeCoilsTable, startRef, bitArr, refCnt);
			readInputDiscretesTableVar = (startRef, bitArr, refCnt) => readBits(readInputDiscretesTable, startRef, bitArr, refCnt);
		}

		#region Tables

		protected virtual bool readHoldingRegistersTable(int startRef, short[] regArr) {
			return false;
		}
		protected virtual bool writeHoldingRegistersTable(int startRef, short[] regArr) {
			return false;
		}
		protected virtual bool readInputRegistersTable(int startRef, short[] regArr) {
			return false;
		}
		protected virtual bool readCoilsTable(int startRef, bool[] bitArr) {
			return false;
		}
		protected virtual bool writeCoilsTable(int startRef, bool[] bitArr) {
			return false;
		}
		protected virtual bool readInputDiscretesTable(int startRef, bool[] bitArr) {
			return false;
		}

		#endregion
		#region Native buffers

		private static bool readRegisters(Func<int, short[], bool> table, int startRef, IntPtr regArr, int refCnt) {
			short[] values = new short[refCnt];
			if (!table(startRef, values))
				return false;
			Marshal.Copy(values, 0, regArr, refCnt);
			return true;
		}
		private static bool writeRegisters(Func<int, short[], bool> table, int startRef, IntPtr regArr, int refCnt) {
			short[] values = new short[refCnt];
			Marshal.Copy(regArr, values, 0, refCnt);
			return table(startRef, values);
		}
		private static bool readBits(Func<int, bool[], bool> table, int startRef, IntPtr bitArr, int refCnt) {
			bool[] bits = new bool[refCnt];
			if (!table(startRef, bits))
				return false;
			for (int i = 0; i < refCnt; i++)
				Marshal.WriteByte(bitArr, i, (byte)(bits[i] ? 1 : 0));
			return true;
		}
		private static bool writeBits(Func<int, bool[], bool> table, int startRef, IntPtr bitArr, int refCnt) {
			bool[] bits = new bool[refCnt];
			for (int i = 0; i < refCnt; i++)
				bits[i] = Marshal.ReadByte(bitArr, i) != 0;
			return table(startRef, bits);
		}

		#endregion
	}
}
