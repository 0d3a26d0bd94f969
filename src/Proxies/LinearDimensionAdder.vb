''' <summary>
''' SetValue stores the dimension in DCLTCmpCPp of the given Last. It adds nothing to a document.
''' </summary>
Friend NotInheritable Class LinearDimensionAdder
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTCmpCPp = value
    End Sub
End Class
