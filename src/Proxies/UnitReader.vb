''' <summary>
''' Returns the document's model unit system, while UnitSource gives the page units instead.
''' </summary>
Friend NotInheritable Class UnitReader
    Friend Shared Function Read(doc As Rhino.RhinoDoc) As Rhino.UnitSystem
        Return doc.ModelUnitSystem
    End Function
End Class
