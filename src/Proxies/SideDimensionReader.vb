''' <summary>
''' Reads the Last's DCASTCmpCPa dimension, which SideDimensionSetter writes.
''' </summary>
Friend NotInheritable Class SideDimensionReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.LinearDimension
        Return o.DCASTCmpCPa
    End Function
End Class
