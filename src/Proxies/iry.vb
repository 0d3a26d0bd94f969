''' <summary>
''' Returns the Last's ThongGrooveWidth Double straight from the property.
''' </summary>
Friend NotInheritable Class iry
    Friend Shared Function amfw(o As Last) As Double
        Return o.ThongGrooveWidth
    End Function
End Class
