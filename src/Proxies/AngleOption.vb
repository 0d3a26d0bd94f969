''' <summary>
''' Thirteen static readers, AngleOption36 through AngleOption49 with no 41, each expose one integer
''' from a Last through an Invoke method and compute nothing. Some read the same member: 38 and 47
''' both return SizeIndex, and 39 and 48 both return WidthIndex, so either class of each pair gives
''' the same result.
''' </summary>
Friend NotInheritable Class AngleOption36
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.PatchingUSpans
    End Function
End Class

Friend NotInheritable Class AngleOption37
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.QuadMeshCount
    End Function
End Class

Friend NotInheritable Class AngleOption38
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.SizeIndex
    End Function
End Class

Friend NotInheritable Class AngleOption39
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.WidthIndex
    End Function
End Class

''' <summary>
''' Classes 40, 42, 43 and 44 read the four surfacing-curve point indices to move, medial before
''' lateral.
''' </summary>
Friend NotInheritable Class AngleOption40
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.MedialSurfacingCurvePointIndexToMove
    End Function
End Class

Friend NotInheritable Class AngleOption42
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.MedialInstepSurfacingCurvePointIndexToMove
    End Function
End Class

Friend NotInheritable Class AngleOption43
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.LateralSurfacingCurvePointIndexToMove
    End Function
End Class

Friend NotInheritable Class AngleOption44
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.LateralInstepSurfacingCurvePointIndexToMove
    End Function
End Class

Friend NotInheritable Class AngleOption45
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.FirstControlPointIndex
    End Function
End Class

Friend NotInheritable Class AngleOption46
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.SecondControlPointIndex
    End Function
End Class

''' <summary>
''' Reads SizeIndex, as AngleOption38 does; changing the member read by either class leaves the
''' other as it is.
''' </summary>
Friend NotInheritable Class AngleOption47
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.SizeIndex
    End Function
End Class

''' <summary>
''' Reads WidthIndex, the same member that AngleOption39 returns.
''' </summary>
Friend NotInheritable Class AngleOption48
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.WidthIndex
    End Function
End Class

''' <summary>
''' Quantity is read only by this class among these readers.
''' </summary>
Friend NotInheritable Class AngleOption49
    Friend Shared Function Invoke(o As Last) As Integer
        Return o.Quantity
    End Function
End Class
