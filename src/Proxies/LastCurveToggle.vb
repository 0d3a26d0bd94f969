''' <summary>
''' Invoke writes the Boolean into HasBeenScultped on the given Last, True or False.
''' </summary>
Friend NotInheritable Class LastCurveToggle
    Friend Shared Sub Invoke(o As Last, value As Boolean)
        o.HasBeenScultped = value
    End Sub
End Class
