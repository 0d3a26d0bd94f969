''' <summary>
''' Reads the Insert's DMmCSmCPOuter linear dimension, the value gkf writes.
''' </summary>
Friend NotInheritable Class gkg
    Friend Shared Function ahqo(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMmCSmCPOuter
    End Function
End Class
