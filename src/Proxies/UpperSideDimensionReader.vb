''' <summary>
''' Returns the last's DCASTCmaCPa dimension, which UpperSideDimensionSetter assigns.
''' </summary>
Friend NotInheritable Class UpperSideDimensionReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.LinearDimension
        Return o.DCASTCmaCPa
    End Function
End Class
