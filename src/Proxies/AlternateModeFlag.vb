''' <summary>
''' The wtw function returns the Last's NonArticulatingLast flag unchanged.
''' </summary>
Friend NotInheritable Class AlternateModeFlag
    Friend Shared Function wtw(o As Last) As Boolean
        Return o.NonArticulatingLast
    End Function
End Class
