Namespace Surfacer_UI
''' <summary>
''' Holds view helpers for the document.
''' </summary>
Friend NotInheritable Class SurfacerCommands
    ''' <summary>
    ''' Redraws every view of the given document.
    ''' </summary>
    Friend Shared Sub gencom(doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
End Class
End Namespace
