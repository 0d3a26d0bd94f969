''' <summary>
''' Stores the given linear dimension in the Insert's DA1CSmCPTangent, replacing its current value.
''' </summary>
Friend NotInheritable Class AltNotch2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA1CSmCPTangent = value
    End Sub
End Class
