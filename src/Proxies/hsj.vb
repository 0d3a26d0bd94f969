''' <summary>
''' Returns the Last's TrimLastByInsertSurface flag, a Boolean read straight from the property.
''' </summary>
Friend NotInheritable Class hsj
    Friend Shared Function akgu(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
End Class
