''' <summary>
''' Getters for a Last's Point3d and NurbsCurve properties, each differing from the same-numbered
''' SectionEndReader only in the property it reads; this first one returns Hmxy.
''' </summary>
Friend NotInheritable Class SectionStartReader1
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.Hmxy
    End Function
End Class
''' <summary>
''' Returns the Last's CHGm NurbsCurve.
''' </summary>
Friend NotInheritable Class SectionStartReader3
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CHGm
    End Function
End Class
''' <summary>
''' Returns the Last's CIGm NurbsCurve.
''' </summary>
Friend NotInheritable Class SectionStartReader4
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CIGm
    End Function
End Class
''' <summary>
''' Returns the Last's CBGm NurbsCurve.
''' </summary>
Friend NotInheritable Class SectionStartReader5
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CBGm
    End Function
End Class
''' <summary>
''' Returns the Last's MPJ1S point as a Point3d copy.
''' </summary>
Friend NotInheritable Class SectionStartReader6
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.MPJ1S
    End Function
End Class
''' <summary>
''' Returns the Last's Tmxy point as a Point3d copy.
''' </summary>
Friend NotInheritable Class SectionStartReader7
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Point3d
        Return l.Tmxy
    End Function
End Class
