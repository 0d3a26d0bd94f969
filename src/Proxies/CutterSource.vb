''' <summary>
''' GetCutter returns the last's ChopToeBox brep.
''' </summary>
Friend NotInheritable Class CutterSource
    Friend Shared Function GetCutter(o As Last) As Rhino.Geometry.Brep
        Return o.ChopToeBox
    End Function
End Class
