''' <summary>
''' The board's temperatures as ETXControl_CongaElxEco reads them through CgosClr from the board
''' driver (its stand-in, see the README).
''' </summary>
Public Class CgosTests

    <Fact>
    Public Sub BoardGivesLimitsAndCurrentTemperatures()
        Dim board As New PortablePCApp.ETXControl_CongaElxEco
        Assert.True(board.mIsCongaPresent)
        Assert.True(board.mCPUTemperature_IsValid And board.mBRDTemperature_IsValid)
        Assert.Equal(100.0F, board.mCPUTemperature_Max_C)
        Assert.Equal(85.0F, board.mBRDTemperature_Max_C)

        board.ReadTemperatureSensors()
        Assert.Equal(PortablePCApp.TempStatus.SENSOR_ACTIVE, board.mCPUTemperature_Status)
        Assert.Equal(PortablePCApp.TempStatus.SENSOR_ACTIVE, board.mBRDTemperature_Status)
        Assert.InRange(board.mCPUTemperature_Val_C, 1.0F, 150.0F)
        board.Dispose()
    End Sub

End Class
