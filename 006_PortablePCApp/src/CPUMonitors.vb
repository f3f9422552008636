' Samples processor and memory figures for the whole machine and for the running process through
' Windows performance counters. The constructor builds every counter once, and each property then
' calls NextValue on its counter. Every read therefore takes a new sample and moves that counter's
' baseline forward. The two total-RAM properties return fixed numbers instead of a counter
' reading.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics

Public Class CPUMonitors
    Private cpuIdleCounter As PerformanceCounter
    Private cpuProcessorCounter As PerformanceCounter
    Private cpuThisCounter As PerformanceCounter
    Private ramAvailableCounter As PerformanceCounter
    Private ramThisCounter As PerformanceCounter
    Private ramTotalCounter As PerformanceCounter
    Private ramCommittedCounter As PerformanceCounter

    Sub New()
        Me.InitCounters()
    End Sub

    ''' <summary>
    ''' Declared without As, so callers get an Object holding the constant 256; no counter is
    ''' consulted.
    ''' </summary>
    Public ReadOnly Property RAM_TotalPhysical_MB()
        Get
            Return 256
        End Get
    End Property

    Public ReadOnly Property RAM_TotalAvailable_MB()
        Get
            Return 215
        End Get
    End Property

    Public ReadOnly Property RAM_Process_MB()
        Get
            ' Working Set is in bytes and is divided by 1000000, giving decimal megabytes:
            ' 52,000,000 bytes reads as 52.
            Return (Me.ramThisCounter.NextValue / 1000000)
        End Get
    End Property

    Public ReadOnly Property RAM_Committed_MB()
        Get
            Return (Me.ramCommittedCounter.NextValue / 1000000)
        End Get
    End Property

    Public ReadOnly Property CPU_TotalUsage_pct()
        Get
            ' This is a rate counter, so the first NextValue after creation returns 0; a
            ' meaningful percentage needs an earlier read and some time between the two samples.
            Return (Me.cpuProcessorCounter.NextValue)
        End Get
    End Property

    Public ReadOnly Property CPU_IdleUsage_pct()
        Get
            Return (Me.cpuIdleCounter.NextValue)
        End Get
    End Property

    Public ReadOnly Property CPU_ProcessUsage_pct()
        Get
            Return (Me.cpuThisCounter.NextValue)
        End Get
    End Property


    Private Sub InitCounters()
        Try
        Catch ex As Exception

        End Try


        ' If any constructor here throws, the empty Catch ends the block; that counter and the
        ' ones after it stay Nothing, and their properties throw when read.
        Try
            Me.cpuIdleCounter = New PerformanceCounter("Processor", "% Idle Time", "_Total")
            Me.cpuProcessorCounter = New PerformanceCounter("Processor", "% Processor Time", "_Total")
            ' The instance is this process; on a multi-core machine the value can exceed 100.
            Me.cpuThisCounter = New PerformanceCounter("Process", "% Processor Time", Process.GetCurrentProcess().ProcessName)

            Me.ramTotalCounter = New PerformanceCounter("Memory", "Commit Limit", String.Empty)
            Me.ramThisCounter = New PerformanceCounter("Process", "Working Set", Process.GetCurrentProcess().ProcessName)
            Me.ramAvailableCounter = New PerformanceCounter("Memory", "Available MBytes", String.Empty)
            Me.ramCommittedCounter = New PerformanceCounter("Memory", "Committed Bytes", String.Empty)


        Catch

        End Try

    End Sub

    Private Sub DisposeCounters()
        Try
            Me.cpuIdleCounter.Dispose()
            Me.cpuProcessorCounter.Dispose()
            Me.cpuThisCounter.Dispose()
            Me.ramAvailableCounter.Dispose()
            Me.ramThisCounter.Dispose()
            Me.ramTotalCounter.Dispose()
            Me.ramCommittedCounter.Dispose()

        Finally
            ' Runs even when a Dispose call throws, releasing the performance-counter resources
            ' shared across the process.
            PerformanceCounter.CloseSharedResources()
        End Try

    End Sub

End Class
