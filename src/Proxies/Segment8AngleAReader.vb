''' <summary>
''' Same read as Segment8AngleAGetter, offered as Read instead of Invoke.
''' </summary>
Friend NotInheritable Class Segment8AngleAReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment8AngleA
    End Function
End Class
