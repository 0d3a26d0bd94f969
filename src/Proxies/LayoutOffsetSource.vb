Friend NotInheritable Class LayoutOffsetSource
    ' The flattening's offset of its laid-out pieces: the depth the flatten form gives the last.
    Friend Shared Function GetOffset(o As Last) As Double
        Return o.FlattenDepth
    End Function
End Class
