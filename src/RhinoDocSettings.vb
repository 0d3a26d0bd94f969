' The document settings of a document, as Last.DocumentObjects.vb asks its document for them (a member of the
' host's document that the program calls and no file declares): the plug-in's settings of the
' current document.
Imports System.Runtime.CompilerServices

Friend Module RhinoDocSettings
    <Extension>
    Friend Function GetDocumentSettings(doc As Rhino.RhinoDoc) As DocumentSettings
        Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
    End Function
End Module
