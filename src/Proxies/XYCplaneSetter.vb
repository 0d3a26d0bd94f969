Friend NotInheritable Class XYCplaneSetter
    ''' <summary>
    ''' Sets the Last object's IncludeShapeFactorAnkleSection flag to the given Boolean value.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeShapeFactorAnkleSection = value
    End Sub
End Class
