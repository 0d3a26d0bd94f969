''' <summary>
''' Writes the BaseLength of an Insert, which BaseLengthGetter reads back.
''' </summary>
Friend NotInheritable Class BaseLengthSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.BaseLength = value
    End Sub
End Class
