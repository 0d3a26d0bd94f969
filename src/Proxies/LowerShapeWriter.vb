''' <summary>
''' Stores the Brep in BLIA. LowerShapeIdWriter keeps the BLIAID Guid apart.
''' </summary>
Friend NotInheritable Class LowerShapeWriter
    Friend Shared Sub [Set](l As Last, value As Rhino.Geometry.Brep)
        l.BLIA = value
    End Sub
End Class
