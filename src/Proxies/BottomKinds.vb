Friend NotInheritable Class BottomKinds
    ''' <summary>
    ''' Returns BottomTypeByNumber, the bottom's kind, as a Double rather than an enum.
    ''' </summary>
    Friend Shared Function GetKind(b As Bottom) As Double
        Return b.BottomTypeByNumber
    End Function
End Class
