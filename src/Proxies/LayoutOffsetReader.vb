''' <summary>
''' Returns the Last's LayoutOffset, not the FlattenDepth that LayoutOffsetSource reads.
''' </summary>
Friend NotInheritable Class LayoutOffsetReader
    Friend Shared Function Read(o As Last) As Double
        Return o.LayoutOffset
    End Function
End Class
