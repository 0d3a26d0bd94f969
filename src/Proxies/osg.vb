''' <summary>
''' Returns the Last's CAlAID Guid straight from the property.
''' </summary>
Friend NotInheritable Class osg
    Friend Shared Function aygf(o As Last) As Guid
        Return o.CAlAID
    End Function
End Class
