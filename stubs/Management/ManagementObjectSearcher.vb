' Stand-in for System.Management (WMI), whose ManagementObjectSearcher throws
' NotImplementedException under Mono. It answers the one query that WelriNix makes,
' "SELECT * FROM Win32_Processor": one object per physical processor of this machine, read from
' /proc/cpuinfo, whose ProcessorID is the processor's signature as the processor reports it (on
' x86 the CPUID feature and signature words, as Windows shows them; elsewhere the main ID register).
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq

Namespace System.Management

    Public Class ManagementObject
        Private ReadOnly properties As Dictionary(Of String, Object)

        Friend Sub New(ByVal properties As Dictionary(Of String, Object))
            Me.properties = properties
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                ' Asking for a property that is not held throws KeyNotFoundException here, where
                ' WMI throws ManagementException (Not found).
                Return properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly objects As List(Of ManagementObject)

        Friend Sub New(ByVal objects As List(Of ManagementObject))
            Me.objects = objects
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return objects.GetEnumerator()
        End Function
    End Class

    Public Class ManagementObjectSearcher
        ' The CPUID EDX feature bits in order, as /proc/cpuinfo names them; "" for reserved bits.
        Private Shared ReadOnly featureBits As String() = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' Any other query text, even one that WMI would answer, throws NotSupportedException
            ' here instead of running.
            If Not String.Equals(query.Trim(), "SELECT * FROM Win32_Processor", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Only SELECT * FROM Win32_Processor is answered: " & query)
            End If
            Dim processors As New List(Of ManagementObject)
            Dim sockets As New HashSet(Of String)
            For Each block As String In File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As New Dictionary(Of String, String)
                For Each line As String In block.Split(CChar(vbLf))
                    Dim colon As Integer = line.IndexOf(":"c)
                    If colon > 0 Then fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Next
                Dim socket As String = If(fields.ContainsKey("physical id"), fields("physical id"), "0")
                If sockets.Add(socket) Then
                    ' Each object carries only ProcessorID, while a Win32_Processor instance in
                    ' WMI carries many more properties, such as Name and NumberOfCores.
                    processors.Add(New ManagementObject(New Dictionary(Of String, Object) From {{"ProcessorID", ProcessorID(fields)}}))
                End If
            Next
            Return New ManagementObjectCollection(processors)
        End Function

        Private Shared Function ProcessorID(ByVal fields As Dictionary(Of String, String)) As String
            If fields.ContainsKey("cpu family") Then
                Dim family As Integer = CInt(fields("cpu family")), model As Integer = CInt(fields("model"))
                Dim signature As Long = CInt(fields("stepping")) Or (model And &HF) << 4 Or Math.Min(family, 15) << 8 Or (model >> 4) << 16 Or Math.Max(family - 15, 0) << 20
                Dim flags As String() = fields("flags").Split(" "c)
                Dim features As Long = 0
                For bit As Integer = 0 To featureBits.Length - 1
                    If featureBits(bit) <> "" AndAlso flags.Contains(featureBits(bit)) Then features = features Or (1L << bit)
                Next
                Return features.ToString("X8") & signature.ToString("X8")
            End If
            Dim register As Long = Convert.ToInt64(fields("CPU implementer"), 16) << 24 Or Convert.ToInt64(fields("CPU variant"), 16) << 20 Or &HFL << 16 Or Convert.ToInt64(fields("CPU part"), 16) << 4 Or CLng(fields("CPU revision"))
            Return register.ToString("X16")
        End Function
    End Class

End Namespace
