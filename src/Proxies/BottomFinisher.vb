Friend NotInheritable Class BottomFinisher
    ''' <summary>
    ''' Runs TryApplyMorphSlots on the Bottom with the document and applyAll flag, returning its
    ''' Boolean result.
    ''' </summary>
    Friend Shared Function Finish(o As Bottom, doc As Rhino.RhinoDoc, applyAll As Boolean) As Boolean
        Return o.TryApplyMorphSlots(doc, applyAll)
    End Function
End Class
