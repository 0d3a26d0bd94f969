''' <summary>
''' Shows a hidden object through the object table, with ignoreLayerMode passed on unchanged, and
''' returns whether it worked.
''' </summary>
Friend NotInheritable Class ObjectStateApplier
    Friend Shared Function Apply(objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject, ignoreLayerMode As Boolean) As Boolean
        Return objects.Show(obj, ignoreLayerMode)
    End Function
End Class
