Friend NotInheritable Class BottomOffsetReader
    ''' <summary>
    ''' Returns SupportPlateGap, the same value that BottomGetter01 reads.
    ''' </summary>
    Friend Shared Function GetOffset(o As Bottom) As Double
        Return o.SupportPlateGap
    End Function
End Class
