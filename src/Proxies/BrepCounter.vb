''' <summary>
''' Returns how many breps the list holds. A Nothing list throws here.
''' </summary>
Friend NotInheritable Class BrepCounter
    Friend Shared Function Count(breps As List(Of Rhino.Geometry.Brep)) As Integer
        Return breps.Count
    End Function
End Class
