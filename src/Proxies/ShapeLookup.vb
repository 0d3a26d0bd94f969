''' <summary>
''' Six getters under different names, each returning the plug-in's Doc and nothing else, so every
''' one of them yields the same RhinoDoc. A caller that needs the active document can use any of
''' them, and changing what one returns changes only that name.
''' </summary>
Friend NotInheritable Class ShapeLookup
    Friend Shared Function GetDocument(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
    Friend Shared Function GetLeatherName(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
    Friend Shared Function GetShape(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
    Friend Shared Function Lookup(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
    Friend Shared Function Resolve(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
    Friend Shared Function tma(p As BrariRex.BrariRexPlugIn) As Rhino.RhinoDoc
        Return p.Doc
    End Function
End Class

