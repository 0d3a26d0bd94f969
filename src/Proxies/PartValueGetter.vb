''' <summary>
''' Two readers return single Double properties of a Last; PartValueGetter1 returns
''' LastTopTransitionMult unchanged.
''' </summary>
Friend NotInheritable Class PartValueGetter1
    Friend Shared Function Invoke(o As Last) As Double
        Return o.LastTopTransitionMult
    End Function
End Class

''' <summary>
''' Returns the Last's LastTopLateralOffset as stored.
''' </summary>
Friend NotInheritable Class PartValueGetter2
    Friend Shared Function Invoke(o As Last) As Double
        Return o.LastTopLateralOffset
    End Function
End Class
