''' <summary>
''' Returns the UseDiagonalBallLine Boolean of the given Insert.
''' </summary>
Friend NotInheritable Class InnerSideFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.UseDiagonalBallLine
    End Function
End Class
