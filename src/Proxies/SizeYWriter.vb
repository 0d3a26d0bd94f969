''' <summary>
''' Sets the Last's OverallBallWidth to the given value, paired with SizeYReader.
''' </summary>
Friend NotInheritable Class SizeYWriter
    Friend Shared Sub SetSizeY(o As Last, value As Double)
        o.OverallBallWidth = value
    End Sub
End Class
