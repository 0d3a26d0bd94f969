''' <summary>
''' Returns a Foot's HeelHeight as the depth value, with no conversion.
''' </summary>
Friend NotInheritable Class FootDepthReader
    Friend Shared Function GetDepth(o As Foot) As Double
        Return o.HeelHeight
    End Function
End Class
