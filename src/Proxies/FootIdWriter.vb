''' <summary>
''' Writes FootID, exactly as FootTrayIdWriter.Apply does.
''' </summary>
Friend NotInheritable Class FootIdWriter
    Friend Shared Sub SetId(o As Foot, value As Guid)
        o.FootID = value
    End Sub
End Class
