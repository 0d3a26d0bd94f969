''' <summary>
''' Seven Last writers. AngleSetter.SetAngle assigns LastTopSwingAngle. AngleSetter1 to AngleSetter6
''' assign the six members that AngleSource1 to AngleSource6 read, in the same order, and that
''' AngleTarget1 to AngleTarget6 also write. None of them validates the Double it is given.
''' </summary>
Friend NotInheritable Class AngleSetter
    Friend Shared Sub SetAngle(o As Last, value As Double)
        o.LastTopSwingAngle = value
    End Sub
End Class

''' <summary>
''' Writes the same member as AngleTarget1: TmxyCornerYMult.
''' </summary>
Friend NotInheritable Class AngleSetter1
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerYMult = value
    End Sub
End Class

Friend NotInheritable Class AngleSetter2
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerX = value
    End Sub
End Class

Friend NotInheritable Class AngleSetter3
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerXMult = value
    End Sub
End Class

Friend NotInheritable Class AngleSetter4
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerY = value
    End Sub
End Class

Friend NotInheritable Class AngleSetter5
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerYMult = value
    End Sub
End Class

Friend NotInheritable Class AngleSetter6
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MmxyArcRad = value
    End Sub
End Class
