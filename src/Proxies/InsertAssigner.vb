''' <summary>
''' Assigns the given insert to the plug-in's InsertActive property and returns nothing.
''' </summary>
Friend NotInheritable Class InsertAssigner
    Friend Shared Sub Assign(p As BrariRex.BrariRexPlugIn, value As Insert)
        p.InsertActive = value
    End Sub
End Class
