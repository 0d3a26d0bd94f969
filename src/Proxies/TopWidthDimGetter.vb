''' <summary>
''' Returns the insert's DA2Depth linear dimension, which TopWidthDimSetter writes.
''' </summary>
Friend NotInheritable Class TopWidthDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2Depth
    End Function
End Class
