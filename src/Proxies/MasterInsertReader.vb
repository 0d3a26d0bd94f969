''' <summary>
''' Returns the InsertPrototype held by the plug-in.
''' </summary>
Friend NotInheritable Class MasterInsertReader
    Friend Shared Function GetMasterInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertPrototype
    End Function
End Class
