''' <summary>
''' SetValue, Add and AddLength all replace WaistGirth with value. None of them adds to the existing
''' girth, so the three are interchangeable.
''' </summary>
Friend NotInheritable Class LengthAdder
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
    Friend Shared Sub Add(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
    Friend Shared Sub AddLength(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
End Class
