''' <summary>
''' Stores the Guid in the plug-in's BackLineID, which is kept separately from BackLine.
''' </summary>
Friend NotInheritable Class MedialLineIdSetter
    Friend Shared Sub SetId(p As BrariRex.BrariRexPlugIn, value As Guid)
        p.BackLineID = value
    End Sub
End Class
