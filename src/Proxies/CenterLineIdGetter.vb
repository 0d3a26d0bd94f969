''' <summary>
''' Returns the Guid stored in the plug-in's FlattenedBallLineID; CenterLineIdSetter writes it.
''' </summary>
Friend NotInheritable Class CenterLineIdGetter
    Friend Shared Function GetId(p As BrariRex.BrariRexPlugIn) As Guid
        Return p.FlattenedBallLineID
    End Function
End Class
