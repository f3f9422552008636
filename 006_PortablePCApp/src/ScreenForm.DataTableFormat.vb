' Formats monitor readings into the value column of a data grid and handles the pipe-table combo
' boxes and the totalizer reset controls on the screen form. Every event handler first checks
' commInternalComm and does nothing while it is Nothing. The pipe-table handlers pass a
' PipeSchedules_GUIChanges flag to commInternalComm.Settings.PipeTable_SelectionChanges, naming
' which combo box the user changed. The reset-all button is enabled only while the unlock checkbox
' is checked, and clicking it queues a bus message on commInternalComm.
Option Explicit On

Imports CButtonLib

Imports System.IO.Ports
Imports System.Data.SqlClient
Imports MBUS
Imports SYMEDORLanguage

Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a numeric format by monitor id, then writes the formatted, left-padded text into
    ''' column 1 of row idx of TableData_dgv_A. Most ids use two decimals. Id 1221 uses one decimal,
    ''' and ids 1306 to 1309 show whole numbers. Every case pads to 9 characters so the values line
    ''' up to the right. An id not listed leaves the cell unchanged. An idx outside the grid's rows
    ''' throws. PadLeft never truncates, so a formatted value longer than 9 characters is written in
    ''' full.
    ''' </summary>
    Public Sub DataTable_SetValueByMonitorIdx(ByVal ByMonitor As Integer, ByVal Data As Single, ByVal idx As Integer)
        Dim strtmp As String
        Dim length As String

        Select Case ByMonitor
            Case 1201
                strtmp = "#0.00"
                length = 9
                ' Worked example for the two-decimal cases: Data 3.14159 formats as "3.14", and
                ' PadLeft(9) adds five spaces to give "     3.14". A negative value such as -2.5
                ' becomes "-2.50" with four leading spaces.
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1204
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1205
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1206
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1207
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1208
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1209
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1210
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1211
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1212
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1213
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1214
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1216
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1217
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1218
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1219
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1220
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1221
                ' Id 1221 keeps one decimal, so 12.345 is shown as "12.3" after padding.
                strtmp = "#0.0"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1223
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1224
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1225
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1226
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1301
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1302
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1303
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1304
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1305
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1306
                ' Ids 1306 to 1309 drop the fraction and round to the nearest whole number, so 7.6
                ' is shown as "8".
                strtmp = "#0"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1307
                strtmp = "#0"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1308
                strtmp = "#0"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
                Case 1309
                strtmp = "#0"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            ' Ids 1202 and 1203 follow the 13xx cases but use the same two-decimal format as the
            ' 12xx group. Case order does not matter here because every id appears once.
            Case 1202
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
            Case 1203
                strtmp = "#0.00"
                length = 9
                Me.TableData_dgv_A.Rows(idx).Cells(1).Value = Format(Data, strtmp).PadLeft(length)
        End Select

    End Sub

    ''' <summary>
    ''' When the pipe material changes, this notifies the settings with the Manual_Materials flag.
    ''' It then enables the thickness gauge button only when the first material entry (index 0) is
    ''' selected.
    ''' </summary>
    Private Sub tcmbo_PipeTable_Material_TSelectedItemChanged(ByVal sender As System.Object) Handles tcmbo_PipeTable_Material.TSelectedItemChanged
        ' Selection events can fire while commInternalComm is Nothing. In that case the handler
        ' returns before touching the settings or the button state.
        If commInternalComm Is Nothing Then
            Exit Sub
        End If
        commInternalComm.Settings.PipeTable_SelectionChanges(PipeSchedules_GUIChanges.Manual_Materials)

        If tcmbo_PipeTable_Material.TSelectedIndex = 0 Then
            cbtnThicknessGauge.Enabled = True
        Else
            cbtnThicknessGauge.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the material handler, but the Manual_Schedules flag tells the settings that
    ''' the schedule combo box drove the change.
    ''' </summary>
    Private Sub tcmbo_PipeTable_Schedule_TSelectedItemChanged(ByVal sender As System.Object) Handles tcmbo_PipeTable_Schedule.TSelectedItemChanged
        If commInternalComm Is Nothing Then
            Exit Sub
        End If
        commInternalComm.Settings.PipeTable_SelectionChanges(PipeSchedules_GUIChanges.Manual_Schedules)
    End Sub

    ''' <summary>
    ''' Reports a nominal size change with the Manual_NominalSize flag. No other controls are
    ''' touched.
    ''' </summary>
    Private Sub tcmbo_PipeTable_NominalSize_TSelectedItemChanged(ByVal sender As System.Object) Handles tcmbo_PipeTable_NominalSize.TSelectedItemChanged
        If commInternalComm Is Nothing Then
            Exit Sub
        End If
        commInternalComm.Settings.PipeTable_SelectionChanges(PipeSchedules_GUIChanges.Manual_NominalSize)
    End Sub

    ''' <summary>
    ''' Reports a liner schedule change with the Manual_Liner flag.
    ''' </summary>
    Private Sub tcmbo_PipeTable_LinerSchedule_TSelectedItemChanged(ByVal sender As System.Object) Handles tcmbo_PipeTable_LinerSchedule.TSelectedItemChanged
        If commInternalComm Is Nothing Then
            Exit Sub
        End If
        commInternalComm.Settings.PipeTable_SelectionChanges(PipeSchedules_GUIChanges.Manual_Liner)
    End Sub

    ''' <summary>
    ''' Reset-all click handler. The button can only be clicked while tchk_totalreset_unlock has
    ''' enabled it.
    ''' </summary>
    Private Sub cbtn_Total_Reset_All_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cbtn_Total_Reset_All.ClickButtonArea
        If commInternalComm Is Nothing Then
            Exit Sub
        End If

        ' The message is queued through AddMessageRequest rather than sent immediately. Its fields
        ' are fixed and carry no value from the form.
        Dim newMessage As clsSYMEDORBusMessage = New clsSYMEDORBusMessage("L"c, 2021, "i"c)

        commInternalComm.AddMessageRequest(newMessage)
    End Sub
    ''' <summary>
    ''' Gates the reset-all button on the unlock checkbox, so a total reset needs two deliberate
    ''' actions.
    ''' </summary>
    Private Sub tchk_totalreset_unlock_TCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tchk_totalreset_unlock.TCheckedChanged
        ' While commInternalComm is Nothing, the button keeps whatever enabled state it already
        ' had, even if the checkbox changes.
        If commInternalComm Is Nothing Then
            Exit Sub
        End If

        ' Reads Checked at the time the event fires, so the button follows the checkbox's current
        ' state rather than toggling.
        If tchk_totalreset_unlock.Checked Then
            cbtn_Total_Reset_All.Enabled = True
        Else
            cbtn_Total_Reset_All.Enabled = False
        End If
    End Sub

End Class
