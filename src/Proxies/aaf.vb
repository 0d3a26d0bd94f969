Friend NotInheritable Class aaf
    ''' <summary>
    ''' Adds the sphere to the Rhino object table and returns the Guid of the new object.
    ''' </summary>
    Friend Shared Function uxb(objects As Rhino.DocObjects.Tables.ObjectTable, sphere As Rhino.Geometry.Sphere) As Guid
        Return objects.AddSphere(sphere)
    End Function
End Class

