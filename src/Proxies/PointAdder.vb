''' <summary>
''' Four setters, SetValue, SetBody, Add and AddPoint, each assign the given value to a Last's
''' Length, overwriting it rather than accumulating.
''' </summary>
Friend NotInheritable Class PointAdder2
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.Length = value
    End Sub
    Friend Shared Sub SetBody(o As Last, value As Double)
        o.Length = value
    End Sub
    Friend Shared Sub Add(o As Last, value As Double)
        o.Length = value
    End Sub
    Friend Shared Sub AddPoint(o As Last, value As Double)
        o.Length = value
    End Sub
End Class
