Imports System.IO
Imports System.Management
Imports System.Threading


Imports PhastGlobals
Imports CommonFasTrakReg

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the adapter, address and Modbus indicators on each tick, and starts the Modbus
    ''' server when auto-connect is checked.
    ''' </summary>
    Private Sub timer_Ethernet_Control_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Ethernet_Control.Tick

        'Update the Ethernet Control Fields like IP Address, Modbus Status & NetConnect Status

        If PCSystemControl.NetworkCardStatus = NICStatus.NoNIC Then
            tchk_Ethernet_Modbus_AutoConnect.Enabled = False

            tled_Ethernet_Modbus_Running.Value = False
            tled_Ethernet_Modbus_Error.Value = False
            tled_Ethernet_Modbus_Activity.Value = False

            tled_Ethernet_Modbus_Running.LEDColor = PortablePCApp.LedColor.White
            tled_Ethernet_Modbus_Error.LEDColor = PortablePCApp.LedColor.White
            tled_Ethernet_Modbus_Activity.LEDColor = PortablePCApp.LedColor.White

            cbtn_Ethernet_EditIP.Enabled = False
            cbtn_Ethernet_EditSubnet.Enabled = False

            ' Clearing this makes the next tick with an adapter present run the restore block
            ' again.
            IsPrevEthernetOK = False
            tled_Ethernet_NICStatus.LEDColor = PortablePCApp.LedColor.Red
            tled_Ethernet_NICStatus.Value = True


                commInternalComm.Settings.ComboInits.MultiLanguage_ChangeControl(tled_Ethernet_NICStatus, _
                commInternalComm.Settings.ComboInits.mLanguage, commInternalComm.Settings.ComboInits.mlCap_Ethernet_NetConnectStatus_Error, 14, FontStyle.Bold)

        Else
            ' Runs once when the adapter comes back after a NoNIC tick. It restores the LED
            ' colours and re-enables controls that the NoNIC branch greyed out, so a checked or
            ' running state is not reset on every tick.
            If IsPrevEthernetOK = False Then
                tchk_Ethernet_Modbus_AutoConnect.Enabled = True

                tled_Ethernet_Modbus_Running.Value = False
                tled_Ethernet_Modbus_Error.Value = False
                tled_Ethernet_Modbus_Activity.Value = False

                tled_Ethernet_Modbus_Running.LEDColor = PortablePCApp.LedColor.Green
                tled_Ethernet_Modbus_Error.LEDColor = PortablePCApp.LedColor.Red
                tled_Ethernet_Modbus_Activity.LEDColor = PortablePCApp.LedColor.Orange

                cbtn_Ethernet_EditIP.Enabled = True
                cbtn_Ethernet_EditSubnet.Enabled = True

                IsPrevEthernetOK = True
            End If

            lbl_Ethernet_IPAddress.Text = PCSystemControl.GetIPAddress()
            lbl_Ethernet_SubnetMask.Text = PCSystemControl.GetSubNet()

            If PCSystemControl.NetworkCardStatus = NICStatus.Connected Then
                tled_Ethernet_NICStatus.LEDColor = PortablePCApp.LedColor.Green
                tled_Ethernet_NICStatus.Value = True

                    commInternalComm.Settings.ComboInits.MultiLanguage_ChangeControl(tled_Ethernet_NICStatus, _
                    commInternalComm.Settings.ComboInits.mLanguage, commInternalComm.Settings.ComboInits.mlCap_Ethernet_NetConnectStatus_Connected, 14, FontStyle.Bold)
            ElseIf PCSystemControl.NetworkCardStatus = NICStatus.NotConnected Then

                ' Green with Value False shows the LED off in its normal colour: the adapter is
                ' present but has no link, which is not an error.
                tled_Ethernet_NICStatus.LEDColor = PortablePCApp.LedColor.Green
                tled_Ethernet_NICStatus.Value = False

                commInternalComm.Settings.ComboInits.MultiLanguage_ChangeControl(tled_Ethernet_NICStatus, _
                commInternalComm.Settings.ComboInits.mLanguage, commInternalComm.Settings.ComboInits.mlCap_Ethernet_NetConnectStatus_NoNet, 14, FontStyle.Bold)
            Else
                tled_Ethernet_NICStatus.LEDColor = PortablePCApp.LedColor.Red
                tled_Ethernet_NICStatus.Value = True

                commInternalComm.Settings.ComboInits.MultiLanguage_ChangeControl(tled_Ethernet_NICStatus, _
                commInternalComm.Settings.ComboInits.mLanguage, commInternalComm.Settings.ComboInits.mlCap_Ethernet_NetConnectStatus_Error, 14, FontStyle.Bold)

            End If

            If PCSystemControl.NetworkCardStatus <> NICStatus.NoNIC _
            And CBool(tchk_Ethernet_Modbus_AutoConnect.Checked) Then
                'Then Start the Modbus port.
                If ModbusTCPControl.ServerRunning = False Then
                    ' The host address is set before the start call so the server uses the
                    ' adapter's current IP address.
                    ModbusTCPControl.MBusHostAddress = PCSystemControl.GetIPAddress
                    ModbusTCPControl.Start_ModbusTCP_Server()
                End If
            End If


            ' This runs after the restore block, so in the same tick it overrides the enable at
            ' the transition. The IP address and mask can be edited only while the server is
            ' stopped and auto-connect is off.
            If ModbusTCPControl.ServerRunning _
            Or CBool(tchk_Ethernet_Modbus_AutoConnect.Checked) Then
                cbtn_Ethernet_EditIP.Enabled = False
                cbtn_Ethernet_EditSubnet.Enabled = False
            Else
                cbtn_Ethernet_EditIP.Enabled = True
                cbtn_Ethernet_EditSubnet.Enabled = True
            End If


            If ModbusTCPControl.ServerStatus Is Nothing _
            Then
                lbl_Ethernet_Modbus_Status.Text = ModbusTCPControl.ServerStatus
            Else

                lbl_Ethernet_Modbus_Status.Text = ModbusTCPControl.ServerStatus
            End If

            If ModbusTCPControl.ServerRunning Then
                tled_Ethernet_Modbus_Running.Value = True


                If ModbusTCPControl.CheckActivity Then
                    tled_Ethernet_Modbus_Activity.Value = True
                Else
                    tled_Ethernet_Modbus_Activity.Value = False
                End If

                If ModbusTCPControl.CheckErrors Then
                    tled_Ethernet_Modbus_Error.Value = True
                Else
                    tled_Ethernet_Modbus_Error.Value = False
                End If
            Else
                tled_Ethernet_Modbus_Running.Value = False
                tled_Ethernet_Modbus_Activity.Value = False
                tled_Ethernet_Modbus_Error.Value = False
            End If
        End If

    End Sub

    Private Sub cbtn_Ethernet_EditIP_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Ethernet_EditIP.ClickButtonArea

        ' The keypad opens modally with the current address. Whatever mCurrentValue holds once it
        ' closes is written back to the adapter.
        KeyPadNetAddress.InitializeTKeyPadNetAddress(PCSystemControl.GetIPAddress, "IP Address", Me.Font)

        KeyPadNetAddress.Location = Me.Location
        KeyPadNetAddress.ShowDialog()
        PCSystemControl.SetIPAddress(KeyPadNetAddress.mCurrentValue)
    End Sub

    Private Sub cbtn_Ethernet_EditSubnet_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Ethernet_EditSubnet.ClickButtonArea
        KeyPadNetAddress.InitializeTKeyPadNetAddress(PCSystemControl.GetSubNet, "Subnet Mask", Me.Font)
        KeyPadNetAddress.Location = Me.Location
        KeyPadNetAddress.ShowDialog()
        PCSystemControl.SetSubNet(KeyPadNetAddress.mCurrentValue)
    End Sub

    Private Sub tchk_Ethernet_Modbus_AutoConnect_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tchk_Ethernet_Modbus_AutoConnect.TCheckedChanged

        ' Checked is numeric here: 0 stops the server and any other value starts it. While it
        ' stays checked, the Ethernet timer also restarts a server that is not running.
        If tchk_Ethernet_Modbus_AutoConnect.Checked = 0 Then
            ModbusTCPControl.Stop_ModbusTCP_Server()
        Else
            ModbusTCPControl.Start_ModbusTCP_Server()
        End If

    End Sub

    Private Sub Adv_TabPage2_Networking_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Adv_TabPage2_Networking.Enter


    End Sub

    Private Sub tcmbo_TT_Simulation_TSelectedItemChanged(ByVal sender As System.Object) Handles tcmbo_TT_Simulation.TSelectedItemChanged
        ' Selection changes that arrive before the internal link object exists are ignored.
        If commInternalComm Is Nothing Then Exit Sub

        ' The index is clamped to 0..9 before being sent, because its decimal text is the value
        ' written in the message.
        If tcmbo_TT_Simulation.TSelectedIndex < 0 Then tcmbo_TT_Simulation.TSelectedIndex = 0
        If tcmbo_TT_Simulation.TSelectedIndex > 9 Then tcmbo_TT_Simulation.TSelectedIndex = 9

        Dim mMsgWr As New clsSYMEDORBusMessage("L"c, CUShort(2031), "i"c, tcmbo_TT_Simulation.TSelectedIndex.ToString())
        commInternalComm.AddMessageRequest(mMsgWr)
    End Sub

    Private Sub tcmbo_Time_Clicks(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcmbo_Time_Month.Click, tcmbo_Time_Hour.Click, tcmbo_Time_Second.Click, tcmbo_Time_Minute.Click, tcmbo_Time_Day.Click, tcmbo_Time_Year.Click

    End Sub

    Private Sub ShowTimes()

        ' The clock is shown in UTC and never converted to local time.
        Dim mDateTime As DateTime = DateTime.UtcNow

        tcmbo_Time_Year.Value = mDateTime.Year
        tcmbo_Time_Month.Value = mDateTime.Month
        tcmbo_Time_Day.Value = mDateTime.Day
        tcmbo_Time_Hour.Value = mDateTime.Hour
        tcmbo_Time_Minute.Value = mDateTime.Minute
        tcmbo_Time_Second.Value = mDateTime.Second

        lbl_Time_DateString.Text = mDateTime.ToString("ddd MMM d, yyyy") 'UTC Directly No manipulation.

        If mSBTimeDisplayType1224_24True Then
            lbl_Time_FullString.Text = mDateTime.ToString("dd-MM-yyyy HH:mm:ss") 'UTC Directly No manipulation.
        Else
            lbl_Time_FullString.Text = mDateTime.ToString("M/d/yyyy hh:mm:ss tt") 'UTC Directly No manipulation.
        End If

        ' On the embedded XP system the " UTC" suffix is left off.
        If (PCSystemControl.mIsEmbeddedXPSystem) Then
            Exit Sub
        End If

        lbl_Time_FullString.Text += " UTC"

    End Sub

    Private Sub timer_Time_Syncer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Time_Syncer.Tick
        ShowTimes()
    End Sub

    Private Sub TimeControlHandler()
        ' The font is reapplied every call so the button follows the current language.
        cbtn_Time_SetSystem.Font = CType(commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold), Font)


        ' The time page is identified only by these two tab indices. Reordering either tab control
        ' moves this check to a different page.
        If Main_TabControl.SelectedIndex = 7 And System_CTabControl.SelectedIndex = 6 Then

            ShowTimes()

            timer_Time_Syncer.Enabled = True
            cbtn_Time_SetSystem.Text = commInternalComm.Settings.ComboInits.p_mlCap_Time_ButtonEnter

            MonthCalendar1.ShowTodayCircle = False

        Else
            timer_Time_Syncer.Enabled = False
            cbtn_Time_SetSystem.Text = commInternalComm.Settings.ComboInits.p_mlCap_Time_ButtonEnter
        End If
    End Sub

    Private Sub tcmbo_Time_TValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcmbo_Time_Year.TValueChanged, tcmbo_Time_Second.TValueChanged, tcmbo_Time_Minute.TValueChanged, tcmbo_Time_Month.TValueChanged, tcmbo_Time_Hour.TValueChanged, tcmbo_Time_Day.TValueChanged

    End Sub

    Private Sub cbtn_Time_SetSystem_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtn_Time_SetSystem.ClickButtonArea


        ' A running timer means display mode. This press enters edit mode and stops the timer, so
        ' ShowTimes no longer overwrites the spinners while they are being changed.
        If Me.timer_Time_Syncer.Enabled Then
            cbtn_Time_SetSystem.Font = CType(commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold), Font)
            cbtn_Time_SetSystem.Text = commInternalComm.Settings.ComboInits.p_mlCap_Time_ButtonSet
            Me.timer_Time_Syncer.Enabled = False
            Me.tcmbo_Time_Year.Enabled = True
            Me.tcmbo_Time_Month.Enabled = True
            Me.tcmbo_Time_Day.Enabled = True
            Me.tcmbo_Time_Hour.Enabled = True
            Me.tcmbo_Time_Minute.Enabled = True
            Me.tcmbo_Time_Second.Enabled = True
        Else
            cbtn_Time_SetSystem.Font = CType(commInternalComm.Settings.ComboInits.MultiLanguage_GetCurrentFont(8, FontStyle.Bold), Font)
            cbtn_Time_SetSystem.Text = commInternalComm.Settings.ComboInits.p_mlCap_Time_ButtonEnter
            ' The timer is re-enabled before SetTime, but its Tick runs on the UI thread, so the
            ' display resumes only after this handler returns and shows the new clock.
            Me.timer_Time_Syncer.Enabled = True

            Me.tcmbo_Time_Year.Enabled = False
            Me.tcmbo_Time_Month.Enabled = False
            Me.tcmbo_Time_Day.Enabled = False
            Me.tcmbo_Time_Hour.Enabled = False
            Me.tcmbo_Time_Minute.Enabled = False
            Me.tcmbo_Time_Second.Enabled = False

            ' The spinner values are taken as UTC. An impossible combination, such as day 31 in a
            ' 30-day month, makes the DateTime constructor throw before the clock is set.
            Dim mDateTime As DateTime = New DateTime(CInt(tcmbo_Time_Year.Value), _
                                                      CInt(tcmbo_Time_Month.Value), _
                                                      CInt(tcmbo_Time_Day.Value), _
                                                      CInt(tcmbo_Time_Hour.Value), _
                                                      CInt(tcmbo_Time_Minute.Value), _
                                                      CInt(tcmbo_Time_Second.Value), _
                                                      0, DateTimeKind.Utc)
            PCSystemControl.SetTime(mDateTime)


            StatusBar1.UpdateTime()
            MonthCalendar1.SetDate(mDateTime)

        End If
    End Sub
    Private Sub rtxt_IntComm_Debug_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        rtxt_IntComm_Debug.ScrollToCaret()

        LogSizeCounter += 1
        ' Once the count reaches 200 it stays at 199, so every later change drops the oldest line
        ' and the log stays near 200 lines.
        If LogSizeCounter >= 200 Then 'BufferShrink
            rtxt_IntComm_Debug.SelectionStart = 0
            ' IndexOf returns -1 when there is no line feed, which gives a length of 0, so nothing
            ' is removed.
            rtxt_IntComm_Debug.SelectionLength = rtxt_IntComm_Debug.Text.IndexOf(ChrW(10), 0) + 1
            rtxt_IntComm_Debug.SelectedText = ""
            LogSizeCounter -= 1
            ' Puts the caret back at the end so new text keeps scrolling into view after the trim.
            rtxt_IntComm_Debug.SelectionStart = rtxt_IntComm_Debug.TextLength
        End If

    End Sub


    Private Sub IntComm_UpdatePortDisplays()
        ' The list is refreshed only while no port is open, so the open port's entry is not
        ' cleared from under it.
        If commInternalComm.CurrentTransaction.bPortValid = False Then
            lbx_IntComm_Port.Items.Clear()
            lbx_IntComm_Port.Items.AddRange(commInternalComm.GetComPortList)
        End If
    End Sub
    Private Sub btn_IntComm_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_IntComm_Connection.Click

        If commInternalComm Is Nothing Then Exit Sub

        ' The same button toggles the link: a valid port closes it, otherwise the selected port is
        ' opened. The button caption follows the new state.
        If commInternalComm.CurrentTransaction.bPortValid Then
            commInternalComm.closeport()
            Call IntComm_UpdatePortDisplays()
            btn_IntComm_Connection.Text = ">>Connect"
        Else
            ' With no port listed there is nothing to open; with none selected, the first listed is used.
            If lbx_IntComm_Port.Items.Count = 0 Then Exit Sub
            If lbx_IntComm_Port.SelectedIndex < 0 Then lbx_IntComm_Port.SelectedIndex = 0
            ' The internal link always runs the RFIbus mode at 115200 baud.
            commInternalComm.StartComm(clsCommunications.CommunicationsMode.RFIbus, lbx_IntComm_Port.Text, 115200)
            btn_IntComm_Connection.Text = "Disconnect>>"

        End If
    End Sub

    Private Sub btn_IntComm_SendTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mMsgWr As New clsSYMEDORBusMessage("M"c, CUShort(1504), "i"c)
        commInternalComm.AddMessageRequest(mMsgWr)

    End Sub

    Private Sub lbx_IntComm_Port_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If commInternalComm Is Nothing Then Exit Sub
        commInternalComm.ComPort = lbx_IntComm_Port.Text
    End Sub

    Private Sub lbx_IntComm_Port_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If commInternalComm Is Nothing Then Exit Sub
        Call IntComm_UpdatePortDisplays()
    End Sub
    Private Sub btnDSPResetCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDSPResetCmd.Click
        If commInternalComm Is Nothing Then Exit Sub
        ' The normal DSP reset is issued first, and only then is the follow-up message queued.
        commInternalComm.ResetDSPNormal()

        Dim mMsgWr As New clsSYMEDORBusMessage("L"c, CUShort(2021), "i"c)

        commInternalComm.AddMessageRequest(mMsgWr)

    End Sub
    Public Sub ForceWaveformUpdateNow()

        ' Moves the stopwatch back one period, so that current minus stopwatch equals exactly one
        ' period. With a current time of 10000 and a period of 500, the stopwatch becomes 9500 and
        ' the elapsed time reads 500.
        Monitor_Waveform_StopWatch_mS = MsgClock_Stopwatch_Current_mS - Monitor_Waveform_Period_mS

    End Sub

    Private Sub btnReSendAllSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReSendAllSettings.Click
        ' This only raises the flag; nothing is sent from this handler.
        DoReblastSettings = True
    End Sub

    Private Sub cbtnSetForQuickBoot_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnSetForQuickBoot.ClickButtonArea
        ' Quick boot runs the batch file if it exists and waits for it to finish, then makes sure
        ' the marker file exists, then exits the application.
        Dim mFinfo As New FileInfo("C:\Program Files\PortableFlowmeter\dash\EnableHORM.bat")

        If mFinfo.Exists = True Then
            Dim myProcess As System.Diagnostics.Process
            Dim myProcessStartInfo As System.Diagnostics.ProcessStartInfo

            myProcessStartInfo = New System.Diagnostics.ProcessStartInfo

            With myProcessStartInfo
                .FileName = mFinfo.FullName
                .Arguments = ""
                .RedirectStandardOutput = True
                .RedirectStandardInput = True
                ' UseShellExecute must be False for the redirect settings to be allowed.
                ' CreateNoWindow keeps the console hidden.
                .UseShellExecute = False
                .CreateNoWindow = True

            End With

            myProcess = System.Diagnostics.Process.Start(myProcessStartInfo)

            myProcess.WaitForExit()
        End If


        Dim mFInfo1 As New FileInfo("D:\Program Files\PortableFlowmeter\state\DOHibernate.inf")

        ' An existing marker is left as it is; only a missing one is created.
        If mFInfo1.Exists Then
        Else
            mFInfo1.Create()
        End If



        ' Exits the whole application rather than only closing this form.
        Application.Exit()

    End Sub

    Private Sub cbtnLaunchDashboard_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cbtnLaunchDashboard.ClickButtonArea
        Application.Exit()
    End Sub

End Class
