''' <summary>
''' Returns the Last's MirrorLeftRightForPrinting flag as it is currently stored.
''' </summary>
Friend NotInheritable Class MirrorPreviewFlag
    Friend Shared Function wmq(o As Last) As Boolean
        Return o.MirrorLeftRightForPrinting
    End Function
End Class
