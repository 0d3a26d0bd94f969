''' <summary>
''' Item and GetItem both return breps(index), the zero-based list element. An out-of-range index
''' throws ArgumentOutOfRangeException.
''' </summary>
Friend NotInheritable Class BrepItemPicker
    Friend Shared Function Item(breps As List(Of Rhino.Geometry.Brep), index As Integer) As Rhino.Geometry.Brep
        Return breps(index)
    End Function
    Friend Shared Function GetItem(breps As List(Of Rhino.Geometry.Brep), index As Integer) As Rhino.Geometry.Brep
        Return breps(index)
    End Function
End Class
