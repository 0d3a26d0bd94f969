''' <summary>
''' Returns the plug-in's BackLineID Guid, which MedialLineIdSetter writes.
''' </summary>
Friend NotInheritable Class MedialLineIdGetter
    Friend Shared Function GetId(p As BrariRex.BrariRexPlugIn) As Guid
        Return p.BackLineID
    End Function
End Class
