Imports System.Management

Namespace Global.Processes
    ''' <summary>
    ''' The Processes tab and the unwanted processes of the scan: the Adobe update notifier
    ''' (AdobeARM) and the Windows tablet client (wisptis). proc counts the unwanted processes listed.
    ''' </summary>
    Public Class Processos
        Public Shared proc As Integer
        Public Shared sisted As Integer

        ''' <summary>Name, ID, Memory, Threads, Started; each row shows its program's icon.</summary>
        Public Shared Sub EnumerateProcess(ByVal list As ListView, ByVal icons As ImageList)
            list.Items.Clear()
            For Each running As Process In Process.GetProcesses()
                Dim item As ListViewItem
                Try
                    item = New ListViewItem(New String() {running.ProcessName, running.Id, Math.Round(running.WorkingSet64 / 1024) & " KB", running.Threads.Count, ""})
                Catch ex As Exception
                    Continue For 'ended since the list was taken
                End Try
                Try
                    item.SubItems(4).Text = running.StartTime.ToString
                    Dim program As String = running.MainModule.FileName
                    If Not icons.Images.ContainsKey(program) Then icons.Images.Add(program, Icon.ExtractAssociatedIcon(program))
                    item.ImageKey = program
                Catch ex As Exception
                End Try
                list.Items.Add(item)
            Next
        End Sub

        ''' <summary>Ends the process of the selected row.</summary>
        Public Shared Sub EndProcess(ByVal list As ListView)
            Dim selected As Process = Process.GetProcessById(list.SelectedItems(0).SubItems(1).Text)
            selected.Kill()
            selected.WaitForExit(2000)
        End Sub

        ''' <summary>Ends the process of the selected row and takes the row out of the list.</summary>
        Public Shared Sub DoubleClickEndProcess(ByVal list As ListView)
            EndProcess(list)
            list.SelectedItems(0).Remove()
        End Sub

        Public Shared Sub AdobeupdatenotifyPro(ByVal list As ListView)
            ListUnwanted(list, "AdobeARM")
        End Sub

        Public Shared Sub WTCDPro(ByVal list As ListView)
            ListUnwanted(list, "wisptis")
        End Sub

        Public Shared Sub Adobeupdatenotifyproend()
            EndAll("AdobeARM")
        End Sub

        Public Shared Sub WTCDProend()
            EndAll("wisptis")
        End Sub

        Public Shared Sub EndFirefox()
            EndAll("firefox")
        End Sub

        Public Shared Sub EndThunderbird()
            EndAll("thunderbird")
        End Sub

        Public Shared Sub EndOpera()
            EndAll("opera")
        End Sub

        'Name, ID, Memory (KB) of every process of that name
        Private Shared Sub ListUnwanted(ByVal list As ListView, ByVal name As String)
            For Each running As Process In Process.GetProcessesByName(name)
                Try
                    list.Items.Add(New ListViewItem(New String() {running.ProcessName, running.Id, Math.Round(running.WorkingSet64 / 1024)}))
                    proc += 1
                Catch ex As Exception 'ended before it was read
                End Try
            Next
        End Sub

        Private Shared Sub EndAll(ByVal name As String)
            For Each running As Process In Process.GetProcessesByName(name)
                Try
                    running.Kill()
                    running.WaitForExit(2000)
                Catch ex As Exception 'ended before it was killed
                End Try
            Next
        End Sub
    End Class

    ''' <summary>The Services tab, from WMI's Win32_Service.</summary>
    Public Class Services
        Public Shared Sub EnumerateServices(ByVal list As ListView)
            list.Items.Clear()
            For Each service As ManagementObject In New ManagementObjectSearcher("SELECT * FROM Win32_Service").Get()
                list.Items.Add(New ListViewItem(New String() {service("Name"), service("ProcessId"), service("Description"), service("State")}))
            Next
        End Sub
    End Class
End Namespace
