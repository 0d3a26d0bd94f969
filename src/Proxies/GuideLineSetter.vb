''' <summary>
''' Twelve numbered setters each assign one Curve to a slot of an Insert, so callers can fill the
''' slots by number. The slots come in four groups of three, each suffixed 1, 2 and 3: DHProfileCS
''' (01 to 03), DTProfileCS (04 to 06), DHContactCSm (07 to 09) and DHContactCSl (10 to 12).
''' </summary>
Friend NotInheritable Class GuideLineSetter01
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHProfileCS1 = value
    End Sub
End Class
''' <summary>
''' Index 02 is the second DHProfileCS slot.
''' </summary>
Friend NotInheritable Class GuideLineSetter02
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHProfileCS2 = value
    End Sub
End Class
''' <summary>
''' Index 03 closes the DHProfileCS group.
''' </summary>
Friend NotInheritable Class GuideLineSetter03
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHProfileCS3 = value
    End Sub
End Class
''' <summary>
''' Index 04 opens the DTProfileCS group.
''' </summary>
Friend NotInheritable Class GuideLineSetter04
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DTProfileCS1 = value
    End Sub
End Class
''' <summary>
''' Index 05 is the second DTProfileCS slot.
''' </summary>
Friend NotInheritable Class GuideLineSetter05
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DTProfileCS2 = value
    End Sub
End Class
''' <summary>
''' Index 06 closes the DTProfileCS group.
''' </summary>
Friend NotInheritable Class GuideLineSetter06
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DTProfileCS3 = value
    End Sub
End Class
''' <summary>
''' Index 07 opens the DHContactCSm group.
''' </summary>
Friend NotInheritable Class GuideLineSetter07
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSm1 = value
    End Sub
End Class
''' <summary>
''' Index 08 is the second DHContactCSm slot.
''' </summary>
Friend NotInheritable Class GuideLineSetter08
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSm2 = value
    End Sub
End Class
''' <summary>
''' Index 09 closes the DHContactCSm group.
''' </summary>
Friend NotInheritable Class GuideLineSetter09
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSm3 = value
    End Sub
End Class
''' <summary>
''' Index 10 opens the DHContactCSl group.
''' </summary>
Friend NotInheritable Class GuideLineSetter10
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSl1 = value
    End Sub
End Class
''' <summary>
''' Index 11 is the second DHContactCSl slot.
''' </summary>
Friend NotInheritable Class GuideLineSetter11
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSl2 = value
    End Sub
End Class
''' <summary>
''' Index 12 is the last setter and closes the DHContactCSl group.
''' </summary>
Friend NotInheritable Class GuideLineSetter12
    Friend Shared Sub Assign(o As Insert, value As Rhino.Geometry.Curve)
        o.DHContactCSl3 = value
    End Sub
End Class
