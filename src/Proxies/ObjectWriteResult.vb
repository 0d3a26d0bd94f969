''' <summary>
''' Passes the object and the archive writer to the plug-in's WriteSimplePropertiesSorted and
''' returns its success flag.
''' </summary>
Friend NotInheritable Class ObjectWriteResult
    Friend Shared Function Write(p As BrariRex.BrariRexPlugIn, obj As Object, archive As Rhino.FileIO.BinaryArchiveWriter) As Boolean
        Return p.WriteSimplePropertiesSorted(obj, archive)
    End Function
End Class
