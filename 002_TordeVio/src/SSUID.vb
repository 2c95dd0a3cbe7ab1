Imports System.Management

Public Class SSUID


    ''' <summary>
    ''' Queries are for things as general like graphic card, processor type, hard drive type, etc. A reliable way to identify
    ''' a machine.
    ''' </summary>
    ''' <returns>The processor ID on the system</returns>
    Public Function GetMachineUniqueID() As String
        Dim query As New ObjectQuery("SELECT * FROM WIN32_PROCESSOR")
        Dim FinalString As String = String.Empty
        Using gsmLookup As New ManagementObjectSearcher(query)
            Using moc As ManagementObjectCollection = gsmLookup.Get()

                ' Each pass overwrites FinalString. With several processors the last one returned wins,
                ' and with none the result is an empty string.
                For Each mo As ManagementObject In moc
                    FinalString = CStr(mo("PROCESSORID"))
                Next
            End Using
        End Using

        Return FinalString

    End Function

End Class
