''' <summary>
''' Returns the Insert held in the plug-in's InsertPrototype property.
''' </summary>
Friend NotInheritable Class InsertOptionSource
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertPrototype
    End Function
End Class
