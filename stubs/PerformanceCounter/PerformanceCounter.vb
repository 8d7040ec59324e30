' Stand-in for the Windows performance counter category "Memory" ("% Committed Bytes In Use"),
' which Mono does not have: there its NextValue is always 0. It stands in the service's root
' namespace, where PcGuardIT.vb finds it before the imported System.Diagnostics type. For
' "Memory" it gives this machine's memory in use, in percent, from /proc/meminfo:
' (MemTotal - MemAvailable) / MemTotal x 100. Every other category is handed to
' System.Diagnostics.PerformanceCounter.
Imports System.IO

Namespace PcGuardITService

    Public Class PerformanceCounter
        Public CategoryName As String = ""
        Public CounterName As String = ""
        Public InstanceName As String = ""
        Private _counter As System.Diagnostics.PerformanceCounter

        Public Function NextValue() As Single
            If CategoryName = "Memory" Then Return MemoryInUse()
            ' One counter for all calls: a rate such as "% Processor Time" needs the previous sample.
            If _counter Is Nothing Then _counter = New System.Diagnostics.PerformanceCounter(CategoryName, CounterName, InstanceName)
            Return _counter.NextValue()
        End Function

        Private Shared Function MemoryInUse() As Single
            Dim dicKiloBytes As New Dictionary(Of String, Double)
            For Each strLine As String In File.ReadAllLines("/proc/meminfo")
                Dim astrParts() As String = strLine.Split({":"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
                dicKiloBytes(astrParts(0)) = Double.Parse(astrParts(1), Globalization.CultureInfo.InvariantCulture)
            Next
            Return CSng((dicKiloBytes("MemTotal") - dicKiloBytes("MemAvailable")) / dicKiloBytes("MemTotal") * 100)
        End Function
    End Class

End Namespace
