' Stand-in for Windows Management Instrumentation (System.Management), which Mono only stubs out
' with NotImplementedException. It answers the three WMI classes the program queries from this
' machine itself: Win32_Process (the running processes), Win32_OperatingSystem (SystemDrive) and
' Win32_Service (the services defined in /etc/init.d). Only the members the program calls exist.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO

Namespace System.Management

    Public Class ManagementException
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                If properties.ContainsKey(propertyName) Then Return properties(propertyName)
                Return Nothing
            End Get
            Set(ByVal value As Object)
                properties(propertyName) = value
            End Set
        End Property
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            query = queryString
        End Sub

        ''' <summary>Runs "SELECT * FROM class"; an unknown class raises ManagementException.</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim from As Integer = query.ToUpperInvariant().IndexOf(" FROM ")
            Dim wmiClass As String = If(from < 0, "", query.Substring(from + 6).Trim())
            Select Case wmiClass.ToLowerInvariant()
                Case "win32_process" : Return Processes()
                Case "win32_operatingsystem"
                    Dim os As New ManagementObject()
                    os("SystemDrive") = Environment.GetEnvironmentVariable("SystemDrive")
                    Return New ManagementObjectCollection From {os}
                Case "win32_service" : Return Services()
                Case Else : Throw New ManagementException("Invalid class " & wmiClass)
            End Select
        End Function

        <Runtime.InteropServices.DllImport("libc")>
        Private Shared Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr
        End Function

        ''' <summary>
        ''' Caption is the executable's file name as Windows shows it; for a program run by mono it
        ''' is the assembly's file name taken from the command line.
        ''' </summary>
        Private Shared Function Processes() As ManagementObjectCollection
            Dim found As New ManagementObjectCollection()
            For Each running As Process In Process.GetProcesses()
                Dim name As String
                Try
                    name = running.ProcessName
                Catch ex As InvalidOperationException
                    Continue For 'ended during the query: WMI lists only the processes that exist
                End Try
                Dim path As String = Nothing
                Try
                    'The link /proc/ID/exe names the executable; MainModule would read every mapped file
                    Dim target(4095) As Byte
                    Dim length As Integer = readlink("/proc/" & running.Id & "/exe", target, New IntPtr(target.Length)).ToInt32()
                    If length > 0 Then path = Text.Encoding.UTF8.GetString(target, 0, length)
                    If path IsNot Nothing AndAlso IO.Path.GetFileName(path).StartsWith("mono") Then
                        For Each arg As String In File.ReadAllText("/proc/" & running.Id & "/cmdline").Split(ChrW(0))
                            If arg.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then path = arg : Exit For
                        Next
                    End If
                Catch ex As Exception
                End Try
                Dim item As New ManagementObject()
                item("ProcessId") = running.Id
                item("Caption") = If(String.IsNullOrEmpty(path), name, IO.Path.GetFileName(path))
                item("ExecutablePath") = If(path IsNot Nothing AndAlso IO.Path.IsPathRooted(path), path, Nothing)
                found.Add(item)
            Next
            Return found
        End Function

        ''' <summary>
        ''' One object per init script; Running with its process id when /run/NAME.pid names a live
        ''' process. Description comes from the script's LSB "Short-Description" header.
        ''' </summary>
        Private Shared Function Services() As ManagementObjectCollection
            Dim found As New ManagementObjectCollection()
            If Not Directory.Exists("/etc/init.d") Then Return found
            For Each script As String In Directory.GetFiles("/etc/init.d")
                Dim name As String = Path.GetFileName(script)
                Dim item As New ManagementObject()
                item("Name") = name
                item("Description") = ""
                For Each line As String In File.ReadAllLines(script)
                    If line.StartsWith("# Short-Description:") Then item("Description") = line.Substring(20).Trim()
                Next
                Dim pid As Integer = 0
                If File.Exists("/run/" & name & ".pid") Then Integer.TryParse(File.ReadAllText("/run/" & name & ".pid").Trim(), pid)
                If pid <> 0 AndAlso Not Directory.Exists("/proc/" & pid) Then pid = 0
                item("ProcessId") = pid
                item("State") = If(pid <> 0, "Running", "Stopped")
                found.Add(item)
            Next
            Return found
        End Function
    End Class

End Namespace
