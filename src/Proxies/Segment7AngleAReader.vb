''' <summary>
''' Same read as Segment7AngleAGetter, offered as Read instead of Invoke.
''' </summary>
Friend NotInheritable Class Segment7AngleAReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment7AngleA
    End Function
End Class
