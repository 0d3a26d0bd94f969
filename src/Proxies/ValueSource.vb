''' <summary>
''' Eight sealed classes, each with one shared GetValue that reads a single Double property from a
''' Last and returns it unchanged. No state is kept, and the classes differ only in which property
''' they read.
''' </summary>
Friend NotInheritable Class ValueSource1
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngleMult
    End Function
End Class

Friend NotInheritable Class ValueSource2
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HcHf
    End Function
End Class

Friend NotInheritable Class ValueSource3
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ImIc
    End Function
End Class

Friend NotInheritable Class ValueSource4
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ImIcMult
    End Function
End Class

Friend NotInheritable Class ValueSource5
    Friend Shared Function GetValue(o As Last) As Double
        Return o.APTcTm
    End Function
End Class

Friend NotInheritable Class ValueSource6
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Poffset
    End Function
End Class

Friend NotInheritable Class ValueSource7
    Friend Shared Function GetValue(o As Last) As Double
        Return o.APMcMm
    End Function
End Class

''' <summary>
''' Reads HeelAxisAngle, not the HeelAxisAngleMult read by ValueSource1, so these two classes are
''' not interchangeable.
''' </summary>
Friend NotInheritable Class ValueSource8
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
End Class
