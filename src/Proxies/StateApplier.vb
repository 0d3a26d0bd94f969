''' <summary>
''' Offers four entry points, Apply, Invoke, SetupPieCut and tsb, each passing a document and three
''' Boolean flags unchanged to the plug-in's Initialize method. They differ only in name, so any may
''' be called; because all three flags are Booleans, swapping deleteObjects and addObjects still
''' compiles but changes what Initialize receives.
''' </summary>
Friend NotInheritable Class StateApplier
    Friend Shared Sub Apply(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc, deleteObjects As Boolean, addObjects As Boolean, scriptable As Boolean)
        p.Initialize(doc, deleteObjects, addObjects, scriptable)
    End Sub
    Friend Shared Sub Invoke(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc, deleteObjects As Boolean, addObjects As Boolean, scriptable As Boolean)
        p.Initialize(doc, deleteObjects, addObjects, scriptable)
    End Sub
    Friend Shared Sub SetupPieCut(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc, deleteObjects As Boolean, addObjects As Boolean, scriptable As Boolean)
        p.Initialize(doc, deleteObjects, addObjects, scriptable)
    End Sub
    Friend Shared Sub tsb(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc, deleteObjects As Boolean, addObjects As Boolean, scriptable As Boolean)
        p.Initialize(doc, deleteObjects, addObjects, scriptable)
    End Sub
End Class

