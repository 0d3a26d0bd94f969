''' <summary>
''' Apply assigns the Brep property InsertTop, and Invoke assigns the SubD property InsertTopSubD;
''' calling one leaves the other unchanged.
''' </summary>
Friend NotInheritable Class InsertSubDSetter
    Friend Shared Sub Apply(o As Insert, brep As Rhino.Geometry.Brep)
        o.InsertTop = brep
    End Sub
    Friend Shared Sub Invoke(o As Insert, value As Rhino.Geometry.SubD)
        o.InsertTopSubD = value
    End Sub
End Class
