''' <summary>
''' Sets the Last's BallGirthHeight to the given value, paired with SizeZReader.
''' </summary>
Friend NotInheritable Class SizeZWriter
    Friend Shared Sub SetSizeZ(o As Last, value As Double)
        o.BallGirthHeight = value
    End Sub
End Class
