Friend NotInheritable Class BottomOffsetSource
    ''' <summary>
    ''' Reads BottomOffset from an Insert rather than from a Bottom.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.BottomOffset
    End Function
End Class
