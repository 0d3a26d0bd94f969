''' <summary>
''' Writes the Guid into FootID, the same property FootIdWriter.SetId writes.
''' </summary>
Friend NotInheritable Class FootTrayIdWriter
    Friend Shared Sub Apply(o As Foot, id As Guid)
        o.FootID = id
    End Sub
End Class
