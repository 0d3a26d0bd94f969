''' <summary>
''' Stores a Guid in the plug-in's FlattenedInsoleDupMirroredID; InsoleCurveIdGetter reads it back.
''' </summary>
Friend NotInheritable Class InsoleCurveIdSetter
    Friend Shared Sub SetId(p As BrariRex.BrariRexPlugIn, value As Guid)
        p.FlattenedInsoleDupMirroredID = value
    End Sub
End Class
