''' <summary>
''' Six Last writers, AngleTarget1 to AngleTarget6, each assign one Double without checking it. Each
''' matches the AngleSetter of the same number member for member, and AngleSourceN reads that
''' member; for example, AngleTarget2 and AngleSetter2 both set TlxyCornerX.
''' </summary>
Friend NotInheritable Class AngleTarget1
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TmxyCornerYMult = value
    End Sub
End Class

Friend NotInheritable Class AngleTarget2
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerX = value
    End Sub
End Class

Friend NotInheritable Class AngleTarget3
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerXMult = value
    End Sub
End Class

Friend NotInheritable Class AngleTarget4
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerY = value
    End Sub
End Class

Friend NotInheritable Class AngleTarget5
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TlxyCornerYMult = value
    End Sub
End Class

''' <summary>
''' MmxyArcRad is the only arc radius in this set.
''' </summary>
Friend NotInheritable Class AngleTarget6
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MmxyArcRad = value
    End Sub
End Class
