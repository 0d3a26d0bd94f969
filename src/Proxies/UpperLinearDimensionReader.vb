''' <summary>
''' Returns the last's DCASTCmaCPp dimension, which UpperLinearDimensionSetter assigns.
''' </summary>
Friend NotInheritable Class UpperLinearDimensionReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.LinearDimension
        Return o.DCASTCmaCPp
    End Function
End Class
