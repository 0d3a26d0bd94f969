''' <summary>
''' Returns the plug-in's FlattenedInsoleDupMirroredID, which InsoleCurveIdSetter sets.
''' </summary>
Friend NotInheritable Class InsoleCurveIdGetter
    Friend Shared Function GetId(p As BrariRex.BrariRexPlugIn) As Guid
        Return p.FlattenedInsoleDupMirroredID
    End Function
End Class
