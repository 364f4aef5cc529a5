Imports System.Management

Public Class ClsWMI

    Private objOperSys As ManagementObjectSearcher
    Private objMgmt As ManagementObject
    Private m_WindowsFolder As String

    Public Sub New()
        'get all win related info
        objOperSys = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
        ' Each row overwrites the value, so the last returned row wins. If no rows come back, it
        ' stays Nothing.
        For Each objMgmt In objOperSys.Get()

            'loop through collection
            'getting specifically the system drive value
            m_WindowsFolder = objMgmt("SystemDrive")
        Next
    End Sub

    Public ReadOnly Property WindowsFolder()
        Get

            Return (m_WindowsFolder)
        End Get
    End Property

End Class
