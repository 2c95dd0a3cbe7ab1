' Stand-in for System.Management (WMI). WMI is a Windows service and Mono's System.Management throws
' NotImplementedException, so this answers the one query that TordeVio's SSUID sends,
' SELECT * FROM WIN32_PROCESSOR, from this machine's /proc/cpuinfo: one object per processor package,
' whose PROCESSORID is the processor signature (family, model, stepping) as CPUID leaf 1 gives it.

Namespace System.Management

    Public Class ObjectQuery
        Public ReadOnly QueryString As String

        Public Sub New(ByVal queryString As String)
            Me.QueryString = queryString
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property

        Friend Sub SetValue(ByVal propertyName As String, ByVal value As Object)
            Properties(propertyName) = value
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
        Implements IDisposable

        ''' <summary>The objects hold nothing of the system's to let go of.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Inherits ComponentModel.Component

        Private ReadOnly Query As ObjectQuery

        Public Sub New(ByVal query As ObjectQuery)
            Me.Query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' Any other query throws here, whereas System.Management runs any WQL query.
            If Not Regex.IsMatch(Query.QueryString, "^\s*SELECT\s+\*\s+FROM\s+WIN32_PROCESSOR\s*$", RegexOptions.IgnoreCase) Then
                Throw New NotSupportedException("This stand-in answers only SELECT * FROM WIN32_PROCESSOR.")
            End If
            Dim result As New ManagementObjectCollection
            Dim packages As New Dictionary(Of String, Dictionary(Of String, String))
            Dim fields As New Dictionary(Of String, String)
            For Each line As String In File.ReadAllLines("/proc/cpuinfo").Concat({""})
                Dim colon As Integer = line.IndexOf(":"c)
                If colon > 0 Then
                    fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                ElseIf fields.Count > 0 Then
                    Dim physicalId As String = If(fields.ContainsKey("physical id"), fields("physical id"), "0")
                    If Not packages.ContainsKey(physicalId) Then packages(physicalId) = fields
                    fields = New Dictionary(Of String, String)
                End If
            Next
            For Each cpu As Dictionary(Of String, String) In packages.Values
                Dim family As Integer = CInt(cpu("cpu family")), model As Integer = CInt(cpu("model")), stepping As Integer = CInt(cpu("stepping"))
                Dim signature As Integer = (stepping And &HF) Or ((model And &HF) << 4) Or (Math.Min(family, 15) << 8) Or ((model >> 4) << 16) Or (Math.Max(family - 15, 0) << 20)
                Dim processor As New ManagementObject
                ' ProcessorId is the only property set. Real Win32_Processor objects carry many
                ' more, and reading one that is missing here throws KeyNotFoundException.
                processor.SetValue("ProcessorId", signature.ToString("X16"))
                result.Add(processor)
            Next
            Return result
        End Function
    End Class

End Namespace
