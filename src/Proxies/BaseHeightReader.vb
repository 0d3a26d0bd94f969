''' <summary>
''' Returns the HeelHeight of a Last as a Double, without changing the Last.
''' </summary>
Friend NotInheritable Class BaseHeightReader
    Friend Shared Function GetHeight(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
