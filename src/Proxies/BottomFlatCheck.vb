Friend NotInheritable Class BottomFlatCheck
    ''' <summary>
    ''' Returns TrimComponentBodyByInsertSurface, which BottomFlag2Setter.Apply writes, as a Boolean
    ''' check.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Boolean
        Return o.TrimComponentBodyByInsertSurface
    End Function
End Class
