' Wires the form to its internal bus communication object and to the live display.
' ReloadcommInternalComm builds a new comm object and then reconnects the debug box, port
' displays, data table, site list, live-log events and both graphs. LiveGraphData_Clear needs
' commInternalComm to be set, for example by that reload. Clicking the display tab cycles the flex
' meter count.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    Public WithEvents tnud_THX_Master_Inches As PortablePCApp.TouchControlUpDown
    Public WithEvents tnud_DTTH_Master_GPM As PortablePCApp.TouchControlUpDown

    ''' <summary>
    ''' Shared, so every ScreenForm instance uses this one Modbus TCP slave.
    ''' </summary>
    Public Shared WithEvents ModbusTCPControl As New ModbusTCPSlave
    Public Shared WithEvents KeyPadNetAddress As New TKeyPadNetAddresses ' used for KeyPadIP and KeyPadSubnet
    Public WithEvents commInternalComm As clsSYMEDORBusComm_Portable
    Private WithEvents EnterNewSiteForm As New TNewSite

    Public Sub Status_SetFlow(ByVal flow As Single)
    End Sub

    Public Sub ReloadcommInternalComm()
        commInternalComm = New clsSYMEDORBusComm_Portable
        commInternalComm.SetDebugTextbox(rtxt_IntComm_Debug)
        IntComm_UpdatePortDisplays()
        commInternalComm.SetMainFormCheat(Me)
        DataTable_Init()
        UpdateSitesList("", True)
        ' LiveDataLog belongs to the new comm object, so these handlers are attached again after
        ' each reload.
        AddHandler commInternalComm.LiveDataLog.LiveLogState_Recording, AddressOf Me.LiveLogState_Recording_Handler
        AddHandler commInternalComm.LiveDataLog.LiveLogState_Stopped, AddressOf Me.LiveLogState_Stopped_Handler
        ' Called with True and then False, so that both graph choices get refreshed.
        PickAndUpdateGraph(True)
        PickAndUpdateGraph(False)
    End Sub

    Private Sub Display_CTabControl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Display_CTabControl.Click
        ' The first click after a master tab change only clears the flag and leaves the meter
        ' count as it is.
        If bDidMasterTabsJustChange = True Then 'if it's the first click after a tab change, do nothing to the flex display
            bDidMasterTabsJustChange = False
        ElseIf (Display_CTabControl.SelectedIndex = 0) And (Main_TabControl.SelectedIndex = 0) Then
            ' Cycles One to Three to Four and back to One; any other count is left unchanged.
            Select Case FlexDisplaysControl1.MeterCount
                Case FlexDisplay_MeterCount.One : FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.Three
                Case FlexDisplay_MeterCount.Three : FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.Four
                Case FlexDisplay_MeterCount.Four : FlexDisplaysControl1.MeterCount = FlexDisplay_MeterCount.One
            End Select
            FlexDisplaysControl1.Invalidate(True)

        End If
    End Sub

    Public Sub LiveGraphData_Clear()
        mschartFlowGraph.SuspendLayout()
        ' Resets the snapshot list to the storage count before the chart series are emptied.
        commInternalComm.MeterData.ResizeFullSnapshotList(commInternalComm.MeterData.SnapShotParamStorageCount)
        mschartFlowGraph.Series(0).Points.Clear() 'velocity chart
        mschartFlowGraph.Series(1).Points.Clear() 'Flows Chart
        mschartFlowGraph.ResumeLayout()
    End Sub


End Class
