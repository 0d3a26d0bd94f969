''' <summary>
''' Returns a Last's AllowanceBallGirthFeatherEdge; Section4ExtraWriter sets that value.
''' </summary>
Friend NotInheritable Class Section4ExtraReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirthFeatherEdge
    End Function
End Class
