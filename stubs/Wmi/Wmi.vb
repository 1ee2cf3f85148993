' Stand-in for Windows Management Instrumentation, which has no COM here. It is compiled into
' DataGet2, so ShutDown's unchanged GetObject("Winmgmts:...") call finds this module before the
' Visual Basic runtime's GetObject. Shutting the machine down is the host's job: Win32Shutdown
' only records the request as a line on standard output and reports success (0).
Module Wmi
    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiService()
    End Function
End Module

Public Class WmiService
    Public Function InstancesOf(ByVal className As String) As Object()
        Return {New WmiOperatingSystem()}
    End Function
End Class

Public Class WmiOperatingSystem
    Public Function Win32Shutdown(ByVal Flags As Integer, ByVal Reserved As Integer) As Integer
        Console.WriteLine("Win32Shutdown(" & Flags & ", " & Reserved & ")")
        Return 0
    End Function
End Class
