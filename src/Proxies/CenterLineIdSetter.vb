''' <summary>
''' Stores value in the plug-in's FlattenedBallLineID, which CenterLineIdGetter reads back.
''' </summary>
Friend NotInheritable Class CenterLineIdSetter
    Friend Shared Sub SetId(p As BrariRex.BrariRexPlugIn, value As Guid)
        p.FlattenedBallLineID = value
    End Sub
End Class
