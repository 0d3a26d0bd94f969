''' <summary>
''' Returns the NurbsCurve that the given Last's CDp property gives.
''' </summary>
Friend NotInheritable Class pz
    Friend Shared Function ucp(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CDp
    End Function
End Class
