''' <summary>
''' Returns BallGirthAlt, a property separate from BallGirth, which ResultWriter114 writes.
''' </summary>
Friend NotInheritable Class RadialOffsetReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallGirthAlt
    End Function
End Class
