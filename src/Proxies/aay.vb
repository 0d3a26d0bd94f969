Friend NotInheritable Class aay
    ''' <summary>
    ''' Returns the InsertTopID Guid stored on the given Insert object.
    ''' </summary>
    Friend Shared Function uyn(insert As Insert) As Guid
        Return insert.InsertTopID
    End Function
End Class

