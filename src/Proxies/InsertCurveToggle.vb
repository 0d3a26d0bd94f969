''' <summary>
''' Sets the insert's HasBeenSculpted flag to the given Boolean and does nothing else.
''' </summary>
Friend NotInheritable Class InsertCurveToggle
    Friend Shared Sub Invoke(o As Insert, value As Boolean)
        o.HasBeenSculpted = value
    End Sub
End Class
