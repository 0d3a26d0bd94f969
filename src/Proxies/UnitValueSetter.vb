''' <summary>
''' Writes the given number into the last's FeatherEdgeType property.
''' </summary>
Friend NotInheritable Class UnitValueSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.FeatherEdgeType = value
    End Sub
End Class
