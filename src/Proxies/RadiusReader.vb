''' <summary>
''' Reads MmxyArcRad, the same Last property that ResultWriter154 assigns.
''' </summary>
Friend NotInheritable Class RadiusReader
    Friend Shared Function Read(o As Last) As Double
        Return o.MmxyArcRad
    End Function
End Class
