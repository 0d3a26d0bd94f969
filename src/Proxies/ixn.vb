''' <summary>
''' Returns the Last's ToeSpring Double; iqv writes the related ToeSpringMult.
''' </summary>
Friend NotInheritable Class ixn
    Friend Shared Function amra(o As Last) As Double
        Return o.ToeSpring
    End Function
End Class
