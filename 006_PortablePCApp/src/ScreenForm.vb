' Declares, as one part of a partial Windows Forms form, the form's controls and the state its
' code shares, with no methods of its own. Each control is held in a WithEvents field, so any
' method of the class with a Handles clause naming one of them is attached to that control's
' events whenever the field is assigned. After the controls come plain fields in groups: storage
' paths and site lists, millisecond stopwatch and period pairs for recurring monitor work,
' message-clock timing, and two matching sets of chart axis state for a live graph and a monitor
' graph. Every field is declared at class level, so all parts of the partial class read and write
' the same values.
Imports mbusslave.net
Imports System.IO
Imports System.ComponentModel
Imports System.Math
Imports System.Threading
Imports System.Threading.Thread
Imports System.DirectoryServices
Imports clsCgosClr
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ScreenForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly without Invoke, but a slow handler also stalls the whole screen while it runs.
    ''' </summary>
    Friend WithEvents timerMonitorData As System.Windows.Forms.Timer
    Friend WithEvents StatusBar_ImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The tab controls fall into a top-level control plus several second-level CustomTabControl
    ''' fields. Each is WithEvents, so selection-change handlers bound with Handles fire for every
    ''' tab switch, including switches made from code.
    ''' </summary>
    Friend WithEvents Main_TabControl As CustomTabControl
    Friend WithEvents Main_TabPage2_Display As System.Windows.Forms.TabPage
    Friend WithEvents Display_CTabControl As CustomTabControl
    Friend WithEvents Display_TabPage2_Meters As System.Windows.Forms.TabPage
    Friend WithEvents Display_TabPage2_Graph As System.Windows.Forms.TabPage
    Friend WithEvents Display_TabPage2_Table As System.Windows.Forms.TabPage
    Friend WithEvents TableData_dgv_A As System.Windows.Forms.DataGridView
    Friend WithEvents Display_TabPage2_Alerts As System.Windows.Forms.TabPage
    Friend WithEvents Main_TabPage2_Site As System.Windows.Forms.TabPage
    Friend WithEvents Site_CTabControl As CustomTabControl
    Friend WithEvents Site_TabPage_Site As System.Windows.Forms.TabPage
    Friend WithEvents Site_TabPage_Pipe As System.Windows.Forms.TabPage
    Friend WithEvents Site_TabPage_Transit As System.Windows.Forms.TabPage
    Friend WithEvents txtTransitSpacingFraction As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Site_Ducer_C As System.Windows.Forms.Label
    Friend WithEvents Site_TabPage_Doppler As System.Windows.Forms.TabPage
    Friend WithEvents Site_TabPage_Liner As System.Windows.Forms.TabPage
    Friend WithEvents Main_TabPage2_Meter As System.Windows.Forms.TabPage
    Friend WithEvents Meter_CTabControl As CustomTabControl
    Friend WithEvents Meter_TabPage2_Basic As System.Windows.Forms.TabPage
    Friend WithEvents Meter_TabPage2_Total As System.Windows.Forms.TabPage
    Friend WithEvents Meter_TabPage2_Energy As System.Windows.Forms.TabPage
    Friend WithEvents Main_TabPage2_Advanced As System.Windows.Forms.TabPage
    Friend WithEvents Advanced_CTabControl As CustomTabControl
    Friend WithEvents Adv_TabPage2_Signals As System.Windows.Forms.TabPage
    Friend WithEvents Main_TabPage2_Cal As System.Windows.Forms.TabPage
    Friend WithEvents Cal_CTabControl As CustomTabControl
    Friend WithEvents Cal_TabPage2_TransitTime As System.Windows.Forms.TabPage
    Friend WithEvents Cal_TabPage2_Doppler As System.Windows.Forms.TabPage
    Friend WithEvents IO_TabPage2_SetOut As System.Windows.Forms.TabPage
    Friend WithEvents Main_TabPage2_System As System.Windows.Forms.TabPage
    Friend WithEvents System_CTabControl As CustomTabControl
    Friend WithEvents Adv_TabPage2_Power As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_Disk As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_PC As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_Storage As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_Networking As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_IntComm As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ListBox keeps its selection as an index, which is -1 when nothing is selected, so code
    ''' reading the chosen port must allow for that case.
    ''' </summary>
    Friend WithEvents lbx_IntComm_Port As System.Windows.Forms.ListBox
    Friend WithEvents btn_IntComm_Connection As System.Windows.Forms.Button
    Friend WithEvents Main_ilist_NavButtonImages As System.Windows.Forms.ImageList
    Friend WithEvents tcmboSiteSelector As TouchCombo
    Friend WithEvents Adv_TabPage2_Transit1 As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_Transit2 As System.Windows.Forms.TabPage
    Friend WithEvents Adv_TabPage2_Doppler As System.Windows.Forms.TabPage
    Friend WithEvents tcmbo_Pipe_Material As TouchCombo
    Friend WithEvents Site_TabPage_Fluid As System.Windows.Forms.TabPage
    Friend WithEvents tnud_Pipe_Diameter As TouchControlUpDown
    Friend WithEvents tnud_Pipe_Wall As TouchControlUpDown
    Friend WithEvents tnud_Pipe_Roughness As TouchControlUpDown
    Friend WithEvents tcmbo_Meter_TotalUnits As TouchCombo
    Friend WithEvents tcmbo_Meter_FlowUnitsVolume As TouchCombo
    Friend WithEvents tnud_Doppler_TxFreq As TouchControlUpDown
    Friend WithEvents tnud_Doppler_Angle As TouchControlUpDown
    Friend WithEvents tcmbo_Fluid_Material As TouchCombo
    Friend WithEvents tnud_Liner_Roughness As TouchControlUpDown
    Friend WithEvents tnud_Liner_Wall As TouchControlUpDown
    Friend WithEvents tcmbo_Liner_Material As TouchCombo
    Friend WithEvents tnud_TT_TxFreqCenter As TouchControlUpDown
    Friend WithEvents tnud_TT_TxFreqVary As TouchControlUpDown
    Friend WithEvents tcmbo_Tx_WaveformSelect As TouchCombo
    Friend WithEvents tcmbo_Doppler_Transducer As TouchCombo
    ''' <summary>
    ''' PowerPacks LineShape objects only draw inside a ShapeContainer, which is why each group of
    ''' three line fields is declared next to a container that acts as their parent.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer9 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape27 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer10 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape30 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape28 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer11 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape33 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape32 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape31 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer12 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape36 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape35 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape34 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer13 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape39 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape38 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape37 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer14 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape42 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape41 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape40 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer15 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape45 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape44 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape43 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape48 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape47 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape46 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer17 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape51 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape50 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape49 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents tcmbo_Doppler_AutoDeci As TouchCombo
    Friend WithEvents tchk_TT_PositiveFlow As TouchCheck
    Friend WithEvents tchk_TT_Reynolds As TouchCheck
    Friend WithEvents tnud_TT_FudgeFactor As TouchControlUpDown
    Friend WithEvents tnud_TT_Null As TouchControlUpDown
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields are kept as named members so code can address the
    ''' columns of their grid directly instead of looking them up by index or header text.
    ''' </summary>
    Friend WithEvents EventTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EventID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EventLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_Log_CurrentLogStatus As System.Windows.Forms.Label
    Friend WithEvents LineShape73 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbtnThicknessGauge As CButtonLib.CButton
    Friend WithEvents imlist_Language_Flags As System.Windows.Forms.ImageList
    Friend WithEvents tnud_TT_AnalysisDuration As TouchControlUpDown
    Friend WithEvents tnud_CAL_THX As TouchControlUpDown
    Friend WithEvents cbtn_THX_GRAB As CButtonLib.CButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tchk_DisableCharging As TouchCheck
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbtn_Ethernet_EditSubnet As CButtonLib.CButton
    Friend WithEvents cbtn_Ethernet_EditIP As CButtonLib.CButton
    Friend WithEvents lbl_Ethernet_Modbus_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Ethernet_Modbus_BlockTitle As System.Windows.Forms.Label
    Friend WithEvents tled_Ethernet_Modbus_Running As TouchLED
    Friend WithEvents lbl_Ethernet_NIC_BlockTitle As System.Windows.Forms.Label
    Friend WithEvents tled_Ethernet_Modbus_Activity As TouchLED
    Friend WithEvents tled_Ethernet_Modbus_Error As TouchLED
    ''' <summary>
    ''' This is a second Windows Forms timer, separate from timerMonitorData, so its interval and
    ''' enabled state can be set independently. Both run on the same UI thread and never overlap.
    ''' </summary>
    Friend WithEvents timer_Ethernet_Control As System.Windows.Forms.Timer
    Friend WithEvents tled_Ethernet_NICStatus As TouchLED
    Friend WithEvents tchk_Ethernet_Modbus_AutoConnect As TouchCheck
    Friend WithEvents lbl_Update_DSPVersion_Error As System.Windows.Forms.Label
    ''' <summary>
    ''' Works together with mShutDownCounter below, which is an Integer and therefore starts at 0
    ''' until code assigns it.
    ''' </summary>
    Friend WithEvents timerShutdownCounter As System.Windows.Forms.Timer
    Friend WithEvents tcmbo_Meter_EntryUnits As TouchCombo
    Friend WithEvents tcmbo_Out_Digital_Mode As TouchCombo
    Friend WithEvents tcmbo_Out_Voltage_Mode As TouchCombo
    Friend WithEvents tcmbo_Out_420_Mode As TouchCombo
    Friend WithEvents tnud_CAL_DTTH_GPM As TouchControlUpDown
    Friend WithEvents cbtn_DTTH_GRAB_GPM As CButtonLib.CButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panel_Language_Select As System.Windows.Forms.Panel
    Friend WithEvents lbl_Language_Select As System.Windows.Forms.Label
    Friend WithEvents LineShape74 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents IO_TabPage2_SetIn As System.Windows.Forms.TabPage
    Friend WithEvents tcmbo_In_Digital_Mode As TouchCombo
    Friend WithEvents tcmbo_In_Voltage_Mode As TouchCombo
    Friend WithEvents ShapeContainer23 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape75 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape76 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lbl_Time_FullString As System.Windows.Forms.Label
    Friend WithEvents tcmbo_Language As TouchComboML
    Friend WithEvents tcmbo_Startup_Selection As TouchCombo

    ''' <summary>
    ''' Integer fields start at 0 when the form is built, so this counter needs no explicit reset
    ''' before its first use.
    ''' </summary>
    Private mShutDownCounter As Integer
    Private initstripper As Boolean
    Private stripperX As Integer
    Public MonitorDataTime As Int64
    ''' <summary>
    ''' Arrays declared without a size are Nothing until ReDim or an assignment creates them. Any
    ''' code that reads this array or LiveGraph_SecondlyData_Y must first check for Nothing.
    ''' </summary>
    Public LiveGraph_SecondlyData_X() As Single
    Public LiveGraph_SecondlyData_Y() As Single
    Public DoReblastSettings As Boolean
    Public bIsCalMode As Boolean

    '******************************
    ' Globals
    '******************************

#Region " File System Variables "
    ''' <summary>
    ''' The three base paths are separate strings with literal starting values. Assigning a new
    ''' value here does not change Sites_ExternalStorage_BasePath or Sites_BasePath, so each one has
    ''' to be reassigned.
    ''' </summary>
    Public Base_ExternalStorage_BasePath As String = "E:\FlowMeter" 'USB or SDcard drive, chosen on first launch
    ''' <summary>
    ''' Its starting value equals Base_ExternalStorage_BasePath with "\Sites" appended, E:\FlowMeter
    ''' plus \Sites giving E:\FlowMeter\Sites. Only the starting values match; nothing in the
    ''' declarations keeps the two in step.
    ''' </summary>
    Public Sites_ExternalStorage_BasePath As String = "E:\FlowMeter\Sites" 'USB or SDcard drive, set to "<storage>\Sites"
    Public Sites_BasePath As String = "D:\FlowMeter\Sites" 'USB or internal Flash drive, set to "<storage>\Sites"
    ''' <summary>
    ''' Sites_PathList and Sites_NameList are parallel arrays, so the same index must address the
    ''' same site in both. By the name rule on the next line, a path D:\FlowMeter\Sites\Plant1 pairs
    ''' with the name Plant1.
    ''' </summary>
    Public Sites_PathList() As String 'List of site folder pathes
    Public Sites_NameList() As String 'List of site names (last folder of each path)

    ''' <summary>
    ''' The current path and current name form a pair and should be assigned together, so they never
    ''' describe two different sites.
    ''' </summary>
    Public Sites_CurrentPath As String
    Public Sites_CurrentName As String

    Public Sites_IsCurrentSiteTheDefault As Boolean 'Flag for if current site is the default site or not
    ''' <summary>
    ''' The three cutoff values are held as Strings, not numbers. Any arithmetic on them needs an
    ''' explicit parse that can fail on empty or non-numeric text.
    ''' </summary>
    Private MaxCutoff_UserUnits As String
    Private MinCutoff_UserUnits As String
    Private LoCutoff_UserUnits As String
#End Region

    '******************************
    ' Define variables
    '******************************

#Region " Logger Variables "
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue until assigned, so an interval measured from one
    ''' of these before its first assignment spans roughly two thousand years instead of a few
    ''' seconds.
    ''' </summary>
    Public Logger_Graph_StopWatch_DateTime As DateTime
    Public Logger_Graph_ChartRange_Seconds As Int32
    Public Logger_Graph_LastChartInterval_DateTime As DateTime

    Public ChargerCheckCounter As Integer
#End Region

    ''' <summary>
    ''' Each Monitor_*_StopWatch_mS field has a Monitor_*_Period_mS field of the same stem below,
    ''' except the two Historical fields, which match the BufferPeriod fields. Int64 millisecond
    ''' counts do not overflow within any real uptime; an Int32 would wrap after about 24.8 days
    ''' (2,147,483,647 ms).
    ''' </summary>
    Public Monitor_PowerSystem_StopWatch_mS As Int64
    Public Monitor_DisksSystem_StopWatch_mS As Int64
    Public Monitor_PCSystem_StopWatch_mS As Int64
    Public Monitor_DSPSystem_StopWatch_mS As Int64
    Public Monitor_Waveform_StopWatch_mS As Int64
    Public Monitor_DataLog_StopWatch_mS As Int64
    Public Monitor_Snapshot_StopWatch_mS As Int64
    Public Monitor_ModbusTCP_StopWatch_mS As Int64
    Public Monitor_VersionRecheck_StopWatch_mS As Int64
    Public Monitor_Historical_LudicrousSpeed_StopWatch_mS As Int64
    Public Monitor_Historical_HighSpeed_StopWatch_mS As Int64

    ''' <summary>
    ''' Dim at class level declares a Private field, so these period values, unlike the public
    ''' stopwatch fields above them, are visible only inside the class.
    ''' </summary>
    Dim Monitor_PowerSystem_Period_mS As Int64
    Dim Monitor_DisksSystem_Period_mS As Int64
    Dim Monitor_PCSystem_Period_mS As Int64
    Dim Monitor_DSPSystem_Period_mS As Int64
    Dim Monitor_Waveform_Period_mS As Int64
    Dim Monitor_DataLog_Period_mS As Int64
    Dim Monitor_Snapshot_Period_mS As Int64
    Dim Monitor_ModbusTCP_Period_mS As Int64
    Dim Monitor_VersionRecheck_Period_mS As Int64

    ''' <summary>
    ''' Only the two Historical stopwatch fields have buffer-period partners; no plain Period_mS
    ''' field is declared for them.
    ''' </summary>
    Dim Monitor_Historical_LudicrousSpeed_BufferPeriod_mS As Int64
    Dim Monitor_Historical_HighSpeed_BufferPeriod_mS As Int64

    ''' <summary>
    ''' Tick counts and millisecond counts are held in separate fields with the same Elapsed,
    ''' Current and Prev stems. A tick field should not be compared with an mS field without
    ''' converting units first.
    ''' </summary>
    Dim MsgClock_Stopwatch_Ticks_Elapsed As Int64
    Dim MsgClock_Stopwatch_Ticks_Current As Int64
    Dim MsgClock_Stopwatch_Ticks_Prev As Int64

    Dim MsgClock_Stopwatch_Elapsed_mS As Int64
    Dim MsgClock_Stopwatch_Current_mS As Int64
    Dim MsgClock_Stopwatch_Prev_mS As Int64


    ''' <summary>
    ''' These are wall-clock DateTime values, separate from the counter-based fields above them. A
    ''' change to the system clock moves these but not an elapsed count.
    ''' </summary>
    Dim MsgClock_StartTime As DateTime
    Dim MsgClock_CurrentTime As DateTime


#Region " Waveform Graph variable "
    ''' <summary>
    ''' The live graph keeps two parallel sets of X-axis settings, Zoom and Full, with the same
    ''' Start, Range, Interval, IntervalType and SmartIndex stems, so a zoomed view and the full
    ''' view can each be restored from their own values.
    ''' </summary>
    Public LiveGraph_X_HasChanged As Boolean

    ''' <summary>
    ''' The flags below start as False, the Boolean default, so the graph begins un-zoomed and
    ''' without a pending full update until code sets them.
    ''' </summary>
    Public LiveGraph_X_Full_DoUpdate As Boolean
    Public LiveGraph_X_IsLiveOrZoom As Boolean
    Public LiveGraph_X_IsZoomed As Boolean
    Public LiveGraph_X_Zoom_SmartIndex As Integer
    Public LiveGraph_X_Zoom_Start As Double
    Public LiveGraph_X_Zoom_Range As Double
    Public LiveGraph_X_Zoom_Interval As Double
    Public LiveGraph_X_Zoom_IntervalType As DataVisualization.Charting.IntervalType

    Public LiveGraph_X_Full_SmartIndex As Integer
    Public LiveGraph_X_Full_Start As Double
    Public LiveGraph_X_Full_Range As Double
    Public LiveGraph_X_Full_Interval As Double
    Public LiveGraph_X_Full_IntervalType As DataVisualization.Charting.IntervalType
    Public LiveGraph_X_Full_LabelFormat As String

    ''' <summary>
    ''' The zoom counts start at 0 as Integers, and the Y minimum and maximum fields start at 0.0 as
    ''' Doubles. An axis range taken from them before they are set has zero width.
    ''' </summary>
    Public LiveGraph_Y1_Zoom_Count As Integer
    Public LiveGraph_Y2_Zoom_Count As Integer
    Public LiveGraph_Y_AbsoluteMin As Double
    Public LiveGraph_Y_AbsoluteMax As Double
    Public LiveGraph_Y2_AbsoluteMin As Double
    Public LiveGraph_Y2_AbsoluteMax As Double
    Public LiveGraph_Y_Parameter As Integer
    Public LiveGraph_Y2_Parameter As Integer
    ''' <summary>
    ''' The IsValid fields are declared as Integer, not Boolean, so they hold numeric values and
    ''' start at 0.
    ''' </summary>
    Public LiveGraph_Y_IsValid As Integer
    Public LiveGraph_Y2_IsValid As Integer
    ''' <summary>
    ''' The Y1 and Y2 legend strings are Nothing until assigned, not an empty string. Code that
    ''' measures or concatenates them should expect that.
    ''' </summary>
    Public LiveGraph_Y_Legend As String 'This is the Y1 axis title
    Public LiveGraph_Y2_Legend As String 'This is the Y2 axis title

#End Region

#Region " Monitor Waveform Graph variable "

    ''' <summary>
    ''' The monitor graph state mirrors the live graph's X-axis fields stem for stem. It differs in
    ''' having MonitorGraph_X_Zoom_Count and in having no HasChanged flag or legend fields.
    ''' </summary>
    Public MonitorGraph_X_Full_DoUpdate As Boolean
    Public MonitorGraph_X_IsLiveOrZoom As Boolean
    Public MonitorGraph_X_IsZoomed As Boolean
    Public MonitorGraph_X_Zoom_SmartIndex As Integer
    Public MonitorGraph_X_Zoom_Start As Double
    Public MonitorGraph_X_Zoom_Range As Double
    Public MonitorGraph_X_Zoom_Interval As Double
    Public MonitorGraph_X_Zoom_IntervalType As DataVisualization.Charting.IntervalType
    Public MonitorGraph_X_Full_SmartIndex As Integer
    Public MonitorGraph_X_Full_Start As Double
    Public MonitorGraph_X_Full_Range As Double
    Public MonitorGraph_X_Full_Interval As Double
    Public MonitorGraph_X_Full_IntervalType As DataVisualization.Charting.IntervalType
    Public MonitorGraph_X_Full_LabelFormat As String

    ''' <summary>
    ''' The monitor graph has an X zoom count as well as the two Y zoom counts, while the live graph
    ''' above tracks only Y1 and Y2 zoom counts. All three start at 0.
    ''' </summary>
    Public MonitorGraph_X_Zoom_Count As Integer
    Public MonitorGraph_Y1_Zoom_Count As Integer
    Public MonitorGraph_Y2_Zoom_Count As Integer

    Public MonitorGraph_Y_AbsoluteMin As Double
    Public MonitorGraph_Y_AbsoluteMax As Double
    Public MonitorGraph_Y2_AbsoluteMin As Double
    Public MonitorGraph_Y2_AbsoluteMax As Double
    Public MonitorGraph_Y_Parameter As Integer
    Public MonitorGraph_Y2_Parameter As Integer
    Public MonitorGraph_Y_IsValid As Integer
    Public MonitorGraph_Y2_IsValid As Integer

#End Region

    ''' <summary>
    ''' In VB, a Dim with several names and one trailing As clause gives every name that type, so
    ''' all five unit fields are Strings and each starts as Nothing.
    ''' </summary>
    Dim EntryUnitsStr, FlowUnitsStr, TotalUnitsStr, PowerUnitsStr, EnergyUnitsStr As String
    Public bThicknessMode As Boolean

    ''' <summary>
    ''' Field initializers run as part of construction, so this helper exists before any event
    ''' handler of the form can run, and no handler needs to check it for Nothing.
    ''' </summary>
    Public LiveGraphHelper As New GraphAxesHelpers
    Dim bDidMasterTabsJustChange As Boolean

    '------------------------------------------------------------------------------------------
    ' Monitor Mode Variables: MONITOR_WAVEFORM_SELECTTYPE Enum
    '------------------------------------------------------------------------------------------
    Public mMonitorTypeChanged As Boolean
    ''' <summary>
    ''' Enum fields start at the enum's zero value, so the previous and current type compare equal
    ''' until one is assigned.
    ''' </summary>
    Public mMonitorPreviousType As MONITOR_WAVEFORM_SELECTTYPE
    Public mMonitorType As MONITOR_WAVEFORM_SELECTTYPE

    ''' <summary>
    ''' An object field with no New is Nothing until assigned, so code calling into it before then
    ''' raises NullReferenceException.
    ''' </summary>
    Public PCSystemControl As SystemControl

    Public mReprogammingMode As Boolean
    Public UpdateClockFreezeEntry As Boolean
    Private mNewSiteUseDefaultSettings As Boolean

    ''' <summary>
    ''' Starts at 0 as an Int32, so the first comparison against a freshly read log status sees 0 as
    ''' the earlier value.
    ''' </summary>
    Public LogStatusPrev As Int32

    ''' <summary>
    ''' Boolean fields start as False, so this flag reads False until code sets it.
    ''' </summary>
    Private firstshow As Boolean
    Public IsPrevEthernetOK As Boolean
    Public mSBTimeDisplayType1224_24True As Boolean

    Dim LogSizeCounter As Integer

#Region " Stripper Variables "
    ''' <summary>
    ''' Int16 holds only -32768 to 32767. With VB's default integer overflow checking, incrementing
    ''' past 32767 raises OverflowException instead of wrapping, so a counter kept here must be
    ''' reset before it reaches that limit.
    ''' </summary>
    Dim rotater As Int16
    ''' <summary>
    ''' ForceWaveformUpdate and NoWaveformUpdate are separate flags, so both can be True at the same
    ''' time. The declarations do not decide which one wins, so any code that tests both must choose
    ''' the order.
    ''' </summary>
    Dim ForceWaveformUpdate As Boolean
    Dim NoWaveformUpdate As Boolean
#End Region

End Class
