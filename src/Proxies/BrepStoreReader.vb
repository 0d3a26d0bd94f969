''' <summary>
''' Returns the BLVString text of a Last object as a String.
''' </summary>
Friend NotInheritable Class BrepStoreReader
    Friend Shared Function [Get](o As Last) As String
        Return o.BLVString
    End Function
End Class
