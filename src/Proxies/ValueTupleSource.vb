''' <summary>
''' Returns the LastPrototype held by the given plug-in, a Last.
''' </summary>
Friend NotInheritable Class ValueTupleSource
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastPrototype
    End Function
End Class
