''' <summary>
''' Static getters that each return one Point3d or NurbsCurve property of a Last; this first one
''' returns the Hlxy point, as a value copy.
''' </summary>
Friend NotInheritable Class SectionEndReader1
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.Hlxy
    End Function
End Class
''' <summary>
''' Returns the Last's CHGl NurbsCurve.
''' </summary>
Friend NotInheritable Class SectionEndReader3
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CHGl
    End Function
End Class
''' <summary>
''' Returns the Last's CIGl NurbsCurve, a different property from CIG.
''' </summary>
Friend NotInheritable Class SectionEndReader4
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CIGl
    End Function
End Class
''' <summary>
''' Returns the Last's CBGl NurbsCurve.
''' </summary>
Friend NotInheritable Class SectionEndReader5
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CBGl
    End Function
End Class
''' <summary>
''' Returns the Last's MPJ5S point; Point3d is a structure, so the caller receives a copy.
''' </summary>
Friend NotInheritable Class SectionEndReader6
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.MPJ5S
    End Function
End Class
''' <summary>
''' Returns the Last's Tlxy point as a Point3d copy.
''' </summary>
Friend NotInheritable Class SectionEndReader7
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.Tlxy
    End Function
End Class
