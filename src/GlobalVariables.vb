Imports System.IO
Imports System.Management

''' <summary>
''' Values shared by the forms: the licence state, this device's ids, the product's names and
''' the addresses the program opens.
''' </summary>
Public Module GlobalVariables
    Public IsRegistered As Boolean = False
    Public DeviceIDinLM As String = ""
    Public ActivationCode As String = ""
    Public loginID As String = ""

    Public ReadOnly HardDrive_ID As String = ReadWmi("Win32_DiskDrive", "SerialNumber")
    Public ReadOnly MAC_ID As String = ReadWmi("Win32_NetworkAdapterConfiguration", "MACAddress")
    Public ReadOnly Processor_ID As String = ReadWmi("Win32_Processor", "ProcessorId")

    Public Const ProductCode As String = "GEAG"
    Public Const BuildVersion As Integer = 1
    Public Const super_category As String = "EmailTools"
    Public Const ProductRegistryKey As String = "GmailEmailAddressGrabber"

    Public ReadOnly Help As String = My.Settings.WebApiUrl & "help"
    Public ReadOnly UserDashboardURL As String = My.Settings.WebApiUrl & "dashboard"
    Public Const GmailHelp As String = "https://support.google.com/mail/answer/7126229"

    ''' <summary>The folder the saved Gmail logins are kept in.</summary>
    Public ReadOnly LoginsFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ProductRegistryKey, "Logins")

    ''' <summary>The first value WMI gives for the property, or "" where there is no WMI.</summary>
    Private Function ReadWmi(wmiClass As String, wmiProperty As String) As String
        Try
            Using searcher As New ManagementObjectSearcher("SELECT " & wmiProperty & " FROM " & wmiClass)
                For Each item As ManagementObject In searcher.Get()
                    If item(wmiProperty) IsNot Nothing Then Return item(wmiProperty).ToString().Trim()
                Next
            End Using
        Catch ex As Exception
        End Try
        Return ""
    End Function
End Module
