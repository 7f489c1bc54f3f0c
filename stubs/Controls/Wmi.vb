' Stand-in for WMI, which the program reaches through GetObject("winmgmts:..."); there is no COM
' here. Being in namespace SyraTo, this GetObject takes the program's unqualified calls. It answers
' InstancesOf for the two classes the program reads, from this machine's own identifiers.
Imports System.IO

Namespace SyraTo
    Public Module Wmi
        Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
            Return New WmiService()
        End Function
    End Module

    Public Class WmiService
        Public Function InstancesOf(ByVal className As String) As Object()
            Select Case className.ToLowerInvariant()
                Case "win32_processor"
                    Return New Object() {New Win32Processor()}
                Case "win32_diskdrive"
                    Return New Object() {New Win32DiskDrive()}
            End Select
            Return New Object() {}
        End Function
    End Class

    Public Class Win32Processor
        ''' <summary>The first processor's vendor, family, model and stepping from /proc/cpuinfo.</summary>
        Public ReadOnly Property ProcessorId As String
            Get
                Dim fields As New Dictionary(Of String, String)
                For Each line As String In File.ReadAllLines("/proc/cpuinfo")
                    If line.Trim() = "" Then Exit For
                    Dim colon As Integer = line.IndexOf(":")
                    If colon > 0 Then fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Next
                Dim parts As New List(Of String)
                For Each key As String In New String() {"vendor_id", "cpu family", "model", "stepping"}
                    If fields.ContainsKey(key) Then parts.Add(fields(key))
                Next
                Return String.Join("-", parts)
            End Get
        End Property
    End Class

    Public Class Win32DiskDrive
        ''' <summary>This machine's id from /etc/machine-id.</summary>
        Public ReadOnly Property PNPDeviceID As String
            Get
                Return File.ReadAllText("/etc/machine-id").Trim().ToUpperInvariant()
            End Get
        End Property
    End Class
End Namespace
