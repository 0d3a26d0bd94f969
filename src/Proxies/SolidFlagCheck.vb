''' <summary>
''' Reports the MakedFlattenedFormsAndLayoutsSolid flag of a Last as a Boolean.
''' </summary>
Friend NotInheritable Class SolidFlagCheck
    Friend Shared Function IsSolid(o As Last) As Boolean
        Return o.MakedFlattenedFormsAndLayoutsSolid
    End Function
End Class
