''' <summary>
''' Returns the Last's MirrorLeftRightForPrinting flag as a Boolean.
''' </summary>
Friend NotInheritable Class RotateEnabledReader
    Friend Shared Function Read(o As Last) As Boolean
        Return o.MirrorLeftRightForPrinting
    End Function
End Class
