''' <summary>
''' Makes o the plug-in's active Bottom by assigning BottomActive, the property SingletonHolder535
''' reads back.
''' </summary>
Friend NotInheritable Class ShapeParameterRestorer
    Friend Shared Sub Restore(p As BrariRex.BrariRexPlugIn, o As Bottom)
        p.BottomActive = o
    End Sub
End Class
