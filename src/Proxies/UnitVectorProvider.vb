' The world Y axis under each call-site name: its obfuscated call (tki, Bottom.BuildDrawingGeometry) is not
' NullVectorSource's Z axis (tjs), and the sheet's vertical marker (Program.vb) runs along it.
Friend NotInheritable Class UnitVectorProvider
    Friend Shared Function GetZAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetVector() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function [Get]() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetValue() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function tki() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetUnitVector() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetXAxis() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetUnit() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
    Friend Shared Function GetUnitZ() As Rhino.Geometry.Vector3d
        Return Rhino.Geometry.Vector3d.YAxis
    End Function
End Class
