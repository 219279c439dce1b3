Imports System.Management

''' <summary>
''' Reads the machine's identifiers from WMI, taking the first instance as processorinfo does.
''' </summary>
Public Class clsComputerInfo
    Friend Function GetProcessorId() As String
        Return first_value("Win32_Processor", "ProcessorId")
    End Function

    Friend Function GetMotherBoardID() As String
        Return first_value("Win32_BaseBoard", "SerialNumber")
    End Function

    ''' <summary>
    ''' Returns "" when the class has no instance.
    ''' </summary>
    Private Function first_value(ByVal wmi_class As String, ByVal wmi_property As String) As String
        For Each mo As ManagementObject In New ManagementClass(wmi_class).GetInstances()
            Return mo(wmi_property).ToString
        Next
        Return ""
    End Function
End Class
