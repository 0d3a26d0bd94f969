''' <summary>
''' Writes the BaseHeightMult of an Insert, which BaseHeightMultGetter reads back.
''' </summary>
Friend NotInheritable Class BaseHeightMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseHeightMult = value
    End Sub
End Class
