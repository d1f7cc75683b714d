''' <summary>
''' Debug window, shown when Shift is held at start: lb_queue lists each queue line the monitor
''' takes and lb_debug each SQL statement.
''' </summary>
Public Class debug_output

End Class
