''' <summary>
''' Six Last readers, AngleSource1 to AngleSource6, each return one Double unchanged. Number N
''' selects the same member that AngleSetterN and AngleTargetN write; for example, AngleSource6
''' reads the MmxyArcRad that AngleSetter6 writes.
''' </summary>
Friend NotInheritable Class AngleSource1
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerYMult
    End Function
End Class

''' <summary>
''' Classes 2 to 5 read the Tlxy corner values and their multipliers.
''' </summary>
Friend NotInheritable Class AngleSource2
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerX
    End Function
End Class

Friend NotInheritable Class AngleSource3
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerXMult
    End Function
End Class

Friend NotInheritable Class AngleSource4
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerY
    End Function
End Class

Friend NotInheritable Class AngleSource5
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TlxyCornerYMult
    End Function
End Class

Friend NotInheritable Class AngleSource6
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MmxyArcRad
    End Function
End Class
