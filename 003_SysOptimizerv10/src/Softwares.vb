Imports Microsoft.Win32

Namespace Global.enumSoftware
    ''' <summary>
    ''' The Software tab: the programs in the registry's Uninstall keys (Name, Version, Publisher),
    ''' each row keeping its UninstallString.
    ''' </summary>
    Public Class Softwares
        ''' <summary>
        ''' AddPrograms opens this path under HKEY_LOCAL_MACHINE, and each subkey beneath it is one
        ''' candidate program row.
        ''' </summary>
        Private Const Uninstall As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
        ''' <summary>
        ''' The registry's 32-bit mirror of the Uninstall key; only the 64-bit listing and its
        ''' reload read it.
        ''' </summary>
        Private Const Uninstall32On64 As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"

        ''' <summary>
        ''' Rows are appended without clearing, so a reload depends on RunUninstall having emptied
        ''' the list first.
        ''' </summary>
        Public Shared Sub GetInstalledPrograms(ByVal list As ListView)
            AddPrograms(list, Uninstall)
        End Sub

        ''' <summary>
        ''' The native key is read first, then the 32-bit one, so a program registered under both
        ''' keys yields two rows.
        ''' </summary>
        Public Shared Sub GetInstalledProgramson64bit(ByVal list As ListView)
            AddPrograms(list, Uninstall)
            AddPrograms(list, Uninstall32On64)
        End Sub

        ''' <summary>
        ''' The order matters: RunUninstall empties the list only after the uninstaller has exited,
        ''' so the reload shows what is left.
        ''' </summary>
        Public Shared Sub UninstallSoftwares(ByVal list As ListView)
            RunUninstall(list)
            GetInstalledPrograms(list)
        End Sub

        Public Shared Sub UninstallSoftwares64bit(ByVal list As ListView)
            RunUninstall(list)
            GetInstalledProgramson64bit(list)
        End Sub

        ''' <summary>
        ''' If the key is missing, nothing is added; subkeys with an empty or missing DisplayName
        ''' are skipped, and a missing version or publisher becomes an empty column.
        ''' </summary>
        Private Shared Sub AddPrograms(ByVal list As ListView, ByVal keyName As String)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyName)
                If key Is Nothing Then Exit Sub
                For Each name As String In key.GetSubKeyNames()
                    Using program As RegistryKey = key.OpenSubKey(name)
                        If program.GetValue("DisplayName", "") <> "" Then
                            Dim item As New ListViewItem(New String() {program.GetValue("DisplayName"), program.GetValue("DisplayVersion", ""), program.GetValue("Publisher", "")})
                            ' RunUninstall later reads the command back from the Tag; a program
                            ' without one stores "", which RunUninstall skips.
                            item.Tag = program.GetValue("UninstallString", "")
                            list.Items.Add(item)
                        End If
                    End Using
                Next
            End Using
        End Sub

        'Runs the selected program's UninstallString, waits for it, and empties the list for reloading
        Private Shared Sub RunUninstall(ByVal list As ListView)
            ' Only the first selected row is used; its Tag holds the string stored by AddPrograms.
            Dim command As String = list.SelectedItems(0).Tag
            ' The final argument True makes Shell block until the command exits; an empty command
            ' runs nothing, but the list is still cleared.
            If command <> "" Then Shell(command, AppWinStyle.NormalFocus, True)
            list.Items.Clear()
        End Sub
    End Class
End Namespace
