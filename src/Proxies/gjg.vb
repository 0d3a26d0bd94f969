''' <summary>
''' Returns the Insert's DMlCSmCPOuter linear dimension as currently held by the instance.
''' </summary>
Friend NotInheritable Class gjg
    Friend Shared Function ahoo(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DMlCSmCPOuter
    End Function
End Class
