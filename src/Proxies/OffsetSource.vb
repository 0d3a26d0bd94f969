''' <summary>
''' Each class overloads GetValue, and the static type of the argument picks the overload at compile
''' time. OffsetSource1 returns an Insert's MedialGroove1Start or a Last's WGCmQzMult. OffsetSource2
''' returns an Insert's LateralGroove1Start or a Last's WGClQz.
''' </summary>
Friend NotInheritable Class OffsetSource1
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.MedialGroove1Start
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGCmQzMult
    End Function
End Class
Friend NotInheritable Class OffsetSource2
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.LateralGroove1Start
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGClQz
    End Function
End Class
