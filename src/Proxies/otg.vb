''' <summary>
''' Returns the Guid stored in the given Insert's TProfileCSID property.
''' </summary>
Friend NotInheritable Class otg
    Friend Shared Function ayif(o As Insert) As Guid
        Return o.TProfileCSID
    End Function
End Class
