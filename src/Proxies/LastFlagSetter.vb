''' <summary>
''' SetValid, SetValue, SetLayoutReady and Apply all assign value to TrimLastByInsertSurface, the
''' property LastFlag7Setter.Apply also writes, so any one of them can stand in for the others.
''' LastFlagSetter01 to 05 each expose a shared Assign that writes one Boolean option of a Last,
''' such as IncludeHangerPullHole or DetachableJoint.
''' </summary>
Friend NotInheritable Class LastFlagSetter
    Friend Shared Sub SetValid(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub SetLayoutReady(o As Last, value As Boolean)
        o.TrimLastByInsertSurface = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.TrimLastByInsertSurface = value
    End Sub
End Class
Friend NotInheritable Class LastFlagSetter01
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Boolean)
        l.IncludeHangerPullHole = value
    End Sub
End Class
''' <summary>
''' Assign writes OrientFor3DPrinting; LastFlagSetter03 sets MirrorLeftRightForPrinting separately.
''' </summary>
Friend NotInheritable Class LastFlagSetter02
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Boolean)
        l.OrientFor3DPrinting = value
    End Sub
End Class
Friend NotInheritable Class LastFlagSetter03
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Boolean)
        l.MirrorLeftRightForPrinting = value
    End Sub
End Class
Friend NotInheritable Class LastFlagSetter04
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Boolean)
        l.DetachableJoint = value
    End Sub
End Class
Friend NotInheritable Class LastFlagSetter05
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Boolean)
        l.NonArticulatingLast = value
    End Sub
End Class
