Imports Rhino
Imports BrariRex.BrariRex

''' <summary>
''' The plug-in's model found by the name of its document, as the 3D foot steps (Foot.Adjust3DFootPosture) look it
''' up, and the size factor of the 2D foot's placing (Foot.Measure2DFoot). The plug-in keeps one model, for the
''' document it is attached to; a name that is not that document's finds the active document and
''' no model.
''' </summary>
Friend Module FootModelLookup
    Friend Function GetActiveDocName() As String
        Return RhinoDoc.ActiveDoc.Name
    End Function

    Private Function IsPlugInDocument(name As String) As Boolean
        Dim plugIn As BrariRexPlugIn = BrariRexPlugIn.Instance
        Return plugIn.Doc Is Nothing OrElse plugIn.Doc.Name = name
    End Function

    Friend Function RhinoDocByName(name As String) As RhinoDoc
        If IsPlugInDocument(name) AndAlso BrariRexPlugIn.Instance.Doc IsNot Nothing Then Return BrariRexPlugIn.Instance.Doc
        Return RhinoDoc.ActiveDoc
    End Function

    Friend Function DocumentSettingsByName(name As String) As DocumentSettings
        If Not IsPlugInDocument(name) Then Return Nothing
        Return BrariRexPlugIn.Instance.CurrentDocumentSettings
    End Function

    Friend Function LastByName(name As String) As Last
        If Not IsPlugInDocument(name) Then Return Nothing
        Return BrariRexPlugIn.Instance.LastActive
    End Function

    Friend Function InsertByName(name As String) As Insert
        If Not IsPlugInDocument(name) Then Return Nothing
        Return BrariRexPlugIn.Instance.InsertActive
    End Function

    ''' <summary>
    ''' The length a shoe size stands for on the Paris scale, two thirds of a centimetre a size, in
    ''' millimetres: the last's allowance is given per unit of it.
    ''' </summary>
    Friend Function SizeFactor(size As Double) As Double
        Return size * 20.0 / 3.0
    End Function
End Module
