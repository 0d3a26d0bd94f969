''' <summary>
''' Six getters, each returning one Plane property of a Last as a value copy, so changing a result
''' never alters the Last; this first one reads BallGirthLocalPlane.
''' </summary>
Friend NotInheritable Class SectionPlaneReader1
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.BallGirthLocalPlane
    End Function
End Class

''' <summary>
''' Returns the Last's LongHeelGirthPlane.
''' </summary>
Friend NotInheritable Class SectionPlaneReader2
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.LongHeelGirthPlane
    End Function
End Class

''' <summary>
''' Returns the Last's ShortHeelGirthPlane.
''' </summary>
Friend NotInheritable Class SectionPlaneReader3
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.ShortHeelGirthPlane
    End Function
End Class

''' <summary>
''' Returns the Last's ArchLocalPlane.
''' </summary>
Friend NotInheritable Class SectionPlaneReader4
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.ArchLocalPlane
    End Function
End Class

''' <summary>
''' Returns the Last's InstepGirthLocalPlane.
''' </summary>
Friend NotInheritable Class SectionPlaneReader5
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.InstepGirthLocalPlane
    End Function
End Class

''' <summary>
''' Returns the Last's WaistGirthLocalPlane, a different property from the Waist2GirthLocalPlane
''' read by SectionFrameReader.
''' </summary>
Friend NotInheritable Class SectionPlaneReader6
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.Plane
        Return o.WaistGirthLocalPlane
    End Function
End Class
