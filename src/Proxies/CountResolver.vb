''' <summary>
''' Returns WidthIndex of the given Last from each of its four functions, whatever their names
''' suggest; no counting or shifting happens here.
''' </summary>
Friend NotInheritable Class CountResolver
    Friend Shared Function GetCount(o As Last) As Integer
        Return o.WidthIndex
    End Function
    Friend Shared Function GetRightIndex(o As Last) As Integer
        Return o.WidthIndex
    End Function
    Friend Shared Function GetShiftCount(o As Last) As Integer
        Return o.WidthIndex
    End Function
    Friend Shared Function Resolve(o As Last) As Integer
        Return o.WidthIndex
    End Function
End Class
