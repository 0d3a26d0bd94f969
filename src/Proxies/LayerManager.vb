''' <summary>
''' Exposes five insert layers of the DocumentSettings that BrariRexPlugIn.Instance reports as
''' current. Each property read fetches them again, so nothing is cached and a document switch shows
''' on the next access. Instance has no fields, and Layers returns that same object. The mapping is:
''' GroupLayer gives LayerInsertCurves, TextLayer gives LayerInsertSurfaces, PointLayer gives
''' LayerInsert, HatchLayer gives LayerInsertDimensions, and TextStyleLayer gives
''' LayerInsertDimensionLines.
''' </summary>
Friend NotInheritable Class LayerManager
    ' Instance.Layers is the plug-in's current document settings; its five layers are the insert
    ' layers, named as GroupSelector, TextSelector, PointSelector, HatchSelector and
    ' TextStyleSelector read them.
    Friend Shared ReadOnly Property Instance As New LayerManager()
    Friend ReadOnly Property Layers As LayerManager
        Get
            Return Me
        End Get
    End Property
    Friend ReadOnly Property GroupLayer As Rhino.DocObjects.Layer
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsertCurves
        End Get
    End Property
    Friend ReadOnly Property TextLayer As Rhino.DocObjects.Layer
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsertSurfaces
        End Get
    End Property
    Friend ReadOnly Property PointLayer As Rhino.DocObjects.Layer
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsert
        End Get
    End Property
    Friend ReadOnly Property HatchLayer As Rhino.DocObjects.Layer
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsertDimensions
        End Get
    End Property
    Friend ReadOnly Property TextStyleLayer As Rhino.DocObjects.Layer
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings.LayerInsertDimensionLines
        End Get
    End Property
End Class
