namespace FieldTalk {

	/// <summary>
	/// The engine's status codes: 0 is success, the others are named by getBusProtocolErrorText.
	/// </summary>
	public static class BusProtocolErrors {
		public const int FTALK_SUCCESS = 0;

		public static string getBusProtocolErrorText(int errCode) {
			return MbusSlaveServer.getBusProtocolErrorText(errCode);
		}
	}
}
