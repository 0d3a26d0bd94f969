''' <summary>
''' Returns the Last's BL Brep; its id lives in BLID.
''' </summary>
Friend NotInheritable Class ModelBrepReaderA
    Friend Shared Function GetModel(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
