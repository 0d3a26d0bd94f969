''' <summary>
''' Stores the Guid in BLIAID. LowerShapeWriter sets the BLIA Brep separately.
''' </summary>
Friend NotInheritable Class LowerShapeIdWriter
    Friend Shared Sub [Set](l As Last, value As Guid)
        l.BLIAID = value
    End Sub
End Class
