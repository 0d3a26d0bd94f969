Friend NotInheritable Class bpq
    ''' <summary>
    ''' Returns the Insert held in the plug-in's InsertPrototype property.
    ''' </summary>
    Friend Shared Function ybs(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertPrototype
    End Function
End Class
