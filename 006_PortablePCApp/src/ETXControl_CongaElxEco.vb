Imports CgosClr
''' <summary>
''' Wraps the CGOS board library for a single board. The constructor opens board 0 and caches
''' the sensor limits, ReadTemperatureSensors refreshes the current values, and Dispose releases
''' the board.
''' </summary>
Public Class ETXControl_CongaElxEco
	' Holds cpu temperature
       
	Public mCPUTemperature_Max_C As Single = 200
	Public mCPUTemperature_Min_C As Single = -50
	Public mCPUTemperature_Val_C As Single = - 50
	Public mCPUTemperature_IsValid As Boolean
	Public mCPUTemperature_Status As TempStatus
       
	' Holds Board temperature
       
	Public mBRDTemperature_Max_C As Single = 200
	Public mBRDTemperature_Min_C As Single = -50
	Public mBRDTemperature_Val_C As Single = - 50
	Public mBRDTemperature_IsValid As Boolean
	Public mBRDTemperature_Status As TempStatus
       
	' Whether driver is loaded properly.
       
	Public mIsCongaPresent As Boolean = False
       
	' board handle.
       
	Private hCgos As Integer
       
	' Temperature count
       
	Private mTempSensorCount As Integer
	Private bi As New CGOSBOARDINFO()
	Private temperatureInfo As CGOSTEMPERATUREINFO() = New CGOSTEMPERATUREINFO(2) {}
       
	' Constructor
       
	Public Sub New()
		If CgosClr.Cgos.CgosLibInitialize() Then
			mIsCongaPresent = True
               
			' Open the board
               
			If Not CgosClr.Cgos.CgosBoardOpen(0, 0, 0, hCgos) Then
				mIsCongaPresent = False
				CgosClr.Cgos.CgosLibUninitialize()
				Return
			End If
               
			' Read the board information
               
			CgosClr.Cgos.CgosBoardGetInfo(CType(hCgos, UInteger), bi)
               
			' Atleast 2 sensors are supported and at maximum 3.
               
			mTempSensorCount = CgosClr.Cgos.CgosTemperatureCount(CType(hCgos, UInteger))
			' Limits are read only when at least two sensors are reported. With fewer,
			' the field defaults of 200 and -50 remain and both IsValid flags stay
			' False.
			If mTempSensorCount >= 2 Then
				' Now the 0'th index refers CPU and 1'st index refers board
				Dim ti As New CGOSTEMPERATUREINFO()
				If CgosClr.Cgos.CgosTemperatureGetInfo( CType(hCgos, UInteger), 0, ti) Then
                       
					' We received valid min, max info.
                       
					mCPUTemperature_Max_C = CType(CType(ti.dwMax, Single) / 1000, Single)
					mCPUTemperature_Min_C = CType(CType(ti.dwMin, Single) / 1000, Single)
					mCPUTemperature_IsValid = True
				Else
					' ERROR COULD NOT READ VALUES FROM SENSOR
					mCPUTemperature_Max_C = 150
					' A failed read falls back to a maximum of 150, not the field default of
					' 200.
					mCPUTemperature_Min_C = - 50
					mCPUTemperature_IsValid = False
				End If
                   
				' Do for board
                   
				Dim boardTI As New CGOSTEMPERATUREINFO()
				If CgosClr.Cgos.CgosTemperatureGetInfo( CType(hCgos, UInteger), 1, boardTI) Then
                       
					' We received valid min-max info
                       
					mBRDTemperature_Max_C = CType(CType(boardTI.dwMax, Single) / 1000, Single)
					mBRDTemperature_Min_C = CType(CType(boardTI.dwMin, Single) / 1000, Single)
					mBRDTemperature_IsValid = True
				Else
					' PROBLEM COULD NOT READ TEMPERATURE VALUES FROM SENSOR
					mBRDTemperature_Max_C = 150
					mBRDTemperature_Min_C = - 50
					mBRDTemperature_IsValid = False
				End If
			End If
		Else
			' Could not initialize Congatec.
			' ERROR
			mIsCongaPresent = False
		End If
	End Sub
       
	' Dispose procedure.
       
	Public Sub Dispose()
		' Close and uninitialize only when the library initialized, so a failed constructor
		' leaves nothing to release.
		If mIsCongaPresent Then
			' Close the board
			CgosClr.Cgos.CgosBoardClose(CType(hCgos, UInteger))
               
			' Uninitialize the Congatec.
			CgosClr.Cgos.CgosLibUninitialize()
		End If
	End Sub
       
	''' <summary>
	''' Bits are tested from bit 0 upward and the first set bit wins. A status of 3 maps to
	''' SENSOR_ACTIVE even though bit 1 is also set. A status of 0 maps to SENSOR_UNKNOWN.
	''' </summary>
	Private Function TemperatureStatusToEnum(Status As UInteger) As TempStatus
		If (Status And 1) <> 0 Then
               
			TemperatureStatusToEnum = TempStatus.SENSOR_ACTIVE
		Else
			If (Status And 2) <> 0 Then
                   
				TemperatureStatusToEnum = TempStatus.SENSOR_ALARM
			Else
				If (Status And 4) <> 0 Then
                       
					TemperatureStatusToEnum = TempStatus.SENSOR_BUSTED
				Else
					If (Status And 8) <> 0 Then
                           
						TemperatureStatusToEnum = TempStatus.SENSOR_SHORTCIRCUIT
					Else
						TemperatureStatusToEnum = TempStatus.SENSOR_UNKNOWN
					End If
				End If
			End If
		End If
           
	End Function
       
	' Reads the sensors.
       
	Public Sub ReadTemperatureSensors()
		' Without the library, values and statuses keep their previous contents.
		If Not mIsCongaPresent Then
			Return
		End If
           
		' Read CPU temperature.
           
		Dim tmpInCelcius As UInteger
		Dim tmpStatus As UInteger
		' Index 0 is the CPU and index 1 the board, matching the constructor. A failed read
		' stores a fixed 25 (CPU) or 35 (board) together with SENSOR_READERROR, so check the
		' status before using the value.
		If CgosClr.Cgos.CgosTemperatureGetCurrent( CType(hCgos, UInteger), 0, tmpInCelcius, tmpStatus) Then
			' new sensor data is here.
			mCPUTemperature_Val_C = CType(CType(tmpInCelcius, Single) / 1000, Single)
               
			' translate the status
			mCPUTemperature_Status = TemperatureStatusToEnum(tmpStatus)
		Else
			' Could not fetch temperature details.
			mCPUTemperature_Val_C = 25
               
			' ERROR
			mCPUTemperature_Status = TempStatus.SENSOR_READERROR
		End If
           
		' Read board temperature.
           
		Dim temperatureInfo As New CGOSTEMPERATUREINFO()
		' The same locals are reused, so this call overwrites the CPU reading.
		If CgosClr.Cgos.CgosTemperatureGetCurrent( CType(hCgos, UInteger), 1, tmpInCelcius, tmpStatus) Then
			' new sensor data is here.
			mBRDTemperature_Val_C = CType(CType(tmpInCelcius, Single) / 1000, Single)
               
			' translate the status
			mBRDTemperature_Status = TemperatureStatusToEnum(tmpStatus)
		Else
			' Could not fetch temperature details.
			mBRDTemperature_Val_C = 35
               
			' ERROR
			mBRDTemperature_Status = TempStatus.SENSOR_READERROR
		End If
	End Sub
       
	Public Function KickWatchdog() As Boolean
	End Function
       
	Public Function SetWatchdogTime() As Boolean
	End Function
       
	Public Function KillWatchdog() As Boolean
	End Function
       
	Public Function StartWatchdog() As Boolean
	End Function
End Class
