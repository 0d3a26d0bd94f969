''' <summary>
''' Returns the Insert's HContactCSID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osy
    Friend Shared Function ayhp(o As Insert) As Guid
        Return o.HContactCSID
    End Function
End Class
