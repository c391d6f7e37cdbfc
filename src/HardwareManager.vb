''' <summary>
''' Keeps the display on while DarkOwl runs, through the Windows power API (SetThreadExecutionState
''' in kernel32). Where that API is missing, as under Mono on Linux, the call throws; the error is
''' caught and the clock goes on.
''' </summary>
Public Class HardwareManager

    <Flags()> _
    Private Enum ExecutionState As UInteger
        DisplayRequired = &H2UI
        Continuous = &H80000000UI
    End Enum

    Private Declare Function SetThreadExecutionState Lib "kernel32" (ByVal flags As ExecutionState) As ExecutionState

    ''' <summary>
    ''' Keeps the display on until DarkOwl ends.
    ''' </summary>
    Public Shared Sub PreventMonitorPowerdown()
        Try
            SetThreadExecutionState(ExecutionState.Continuous Or ExecutionState.DisplayRequired)
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the display idle timer. Runs once a second, so a missing API is passed over.
    ''' </summary>
    Public Shared Sub ResetIdleTimer()
        Try
            SetThreadExecutionState(ExecutionState.DisplayRequired)
        Catch
            'Do nothing
        End Try
    End Sub

End Class
