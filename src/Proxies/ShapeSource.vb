''' <summary>
''' Ten readers each return one NurbsCurve from an Insert, numbered 01 to 10: TopEdge, HProfileCS,
''' HContactCS, HCS, A1CS, A3CS, MlCS, MmCS, TCS and TProfileCS in that order. The classes share no
''' state, and each [Get] is a single property read with no null check, so a caller chooses a curve
''' only by choosing the class number.
''' </summary>
Friend NotInheritable Class ShapeSource01
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdge
    End Function
End Class
Friend NotInheritable Class ShapeSource02
    ''' <summary>
    ''' Reads the same Insert curve, HProfileCS, that ShellHolder050.GetValue returns.
    ''' </summary>
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
Friend NotInheritable Class ShapeSource03
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HContactCS
    End Function
End Class
Friend NotInheritable Class ShapeSource04
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HCS
    End Function
End Class
Friend NotInheritable Class ShapeSource05
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A1CS
    End Function
End Class
Friend NotInheritable Class ShapeSource06
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.A3CS
    End Function
End Class
''' <summary>
''' MlCS and MmCS here belong to an Insert; ShellHolder002 and ShellHolder004 write same-named
''' properties on a Last, which is a different object.
''' </summary>
Friend NotInheritable Class ShapeSource07
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
Friend NotInheritable Class ShapeSource08
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
Friend NotInheritable Class ShapeSource09
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TCS
    End Function
End Class
Friend NotInheritable Class ShapeSource10
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TProfileCS
    End Function
End Class
