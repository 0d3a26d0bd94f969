''' <summary>
''' Add, AddRange and usr all append exactly one brep to an existing list, so AddRange never adds
''' more than one item. A Nothing brep is appended as it is.
''' </summary>
Friend NotInheritable Class BrepListAdder
    Friend Shared Sub Add(list As System.Collections.Generic.List(Of Rhino.Geometry.Brep), brep As Rhino.Geometry.Brep)
        list.Add(brep)
    End Sub

    Friend Shared Sub AddRange(list As System.Collections.Generic.List(Of Rhino.Geometry.Brep), brep As Rhino.Geometry.Brep)
        list.Add(brep)
    End Sub

    Friend Shared Sub usr(list As System.Collections.Generic.List(Of Rhino.Geometry.Brep), brep As Rhino.Geometry.Brep)
        list.Add(brep)
    End Sub
End Class
