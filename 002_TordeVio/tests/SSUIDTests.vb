''' <summary>
''' Checks that GetMachineUniqueID returns sixteen uppercase hex digits, identical across two
''' separate SSUID instances.
''' </summary>
Public Class SSUIDTests

    <Fact>
    Public Sub MachineUniqueIdIsTheSameProcessorIdEachTime()
        Dim id As String = New SSUID().GetMachineUniqueID()
        Assert.Matches("^[0-9A-F]{16}$", id)
        Assert.Equal(id, New SSUID().GetMachineUniqueID())
    End Sub

End Class
