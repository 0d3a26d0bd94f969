''' <summary>
''' Sets the Last's OverallLastLength to the given value, paired with SizeXReader.
''' </summary>
Friend NotInheritable Class SizeXWriter
    Friend Shared Sub SetSizeX(o As Last, value As Double)
        o.OverallLastLength = value
    End Sub
End Class
