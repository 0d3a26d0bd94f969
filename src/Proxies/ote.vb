''' <summary>
''' Returns the Insert's MmCSID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class ote
    Friend Shared Function ayib(o As Insert) As Guid
        Return o.MmCSID
    End Function
End Class
