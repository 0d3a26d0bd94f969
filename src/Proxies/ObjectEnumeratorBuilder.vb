''' <summary>
''' GetObjects, Invoke and tmc each return ObjectTable.GetObjectList for the given settings, so the
''' same filter always yields the same set of objects. Which objects are included is decided
''' entirely by the settings, for example NormalObjects from NormalObjectsSetter and NameFilter from
''' ObjectFilterSetter. None of the three adds any filtering of its own.
''' </summary>
Friend NotInheritable Class ObjectEnumeratorBuilder
    Friend Shared Function GetObjects(objects As Rhino.DocObjects.Tables.ObjectTable, settings As Rhino.DocObjects.ObjectEnumeratorSettings) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetObjectList(settings)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, settings As Rhino.DocObjects.ObjectEnumeratorSettings) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetObjectList(settings)
    End Function
    Friend Shared Function tmc(objects As Rhino.DocObjects.Tables.ObjectTable, settings As Rhino.DocObjects.ObjectEnumeratorSettings) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetObjectList(settings)
    End Function
End Class
