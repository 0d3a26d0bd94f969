Friend NotInheritable Class InsertOutlineCheck
    ' The insert's outline from the scan: the lowest section of the foot scan that
    ' Insert.AddSlicedMeshes keeps as ScanOutline.
    Friend Shared Function HasOutline(o As Insert) As Boolean
        Return o.ScanOutline IsNot Nothing
    End Function
End Class
