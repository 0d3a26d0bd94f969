''' <summary>
''' Assign stores the curve in the DCApxz2 field of the given Last.
''' </summary>
Friend NotInheritable Class LineSlot02Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCApxz2 = value
    End Sub
End Class
