''' <summary>
''' Returns the document's page unit system, unlike UnitReader, which returns the model units.
''' </summary>
Friend NotInheritable Class UnitSource
    Friend Shared Function Read(doc As Rhino.RhinoDoc) As Rhino.UnitSystem
        Return doc.PageUnitSystem
    End Function
End Class
