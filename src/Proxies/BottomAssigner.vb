''' <summary>
''' Sets the plug-in's BottomActive property to the given Bottom, replacing the one it held.
''' </summary>
Friend NotInheritable Class BottomAssigner
    Friend Shared Sub Assign(p As BrariRex.BrariRexPlugIn, value As Bottom)
        p.BottomActive = value
    End Sub
End Class
