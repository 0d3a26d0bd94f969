' Holds one Rhino document's working state as auto-properties: flags, step counters, template
' names, morph and sculpt parameters, references to layers, object attributes and saved visibility
' flags. Create overwrites this instance with another instance's public property values, which it
' reads and writes by reflection and late binding. MakeLayers first binds each of the 19 Layer
' properties to a layer of a RhinoDoc, finding or adding it by the property's own name. It then
' builds one ObjectAttributes per layer. That order is required, because each attributes object
' takes the bound Layer's Index. ReportError passes text to the Rhino command line.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry


<Serializable()>
Partial Public Class DocumentSettings
    ''' <summary>
    ''' Serialization under the Serializable attribute works on the backing fields of these
    ''' auto-properties, so Friend properties are included in it. Create, by contrast, copies only
    ''' public ones.
    ''' </summary>
    Public Property UsingConduits As Boolean
    Public Property IsMale As Boolean
    Public Property FootModelType As String
    ''' <summary>
    ''' Create assigns this list by reference, so after a copy both instances share and mutate the
    ''' same List until one of them gets a new list.
    ''' </summary>
    Public Property ObjectsBeingEdited As List(Of String)
    Public Property ObjectBeingEditedParent As String
    ''' <summary>
    ''' Plane is a structure, so Create gives the copy its own value and later edits to one
    ''' instance's plane do not reach the other.
    ''' </summary>
    Public Property PlaneBeingEdited As Plane

    ''' <summary>
    ''' Properties typed Object carry no type checks; whatever a caller stores comes back as Object
    ''' and must be cast on reading.
    ''' </summary>
    Public Property ShowFullCrossSections As Object

    Public Property LastGeometryType As String
    Public Property ShowExtremesCurves As Object
    ''' <summary>
    ''' Friend properties such as this one are not returned by the parameterless GetProperties call
    ''' in Create, so a copy keeps its own value for them.
    ''' </summary>
    Friend Property AnimateViewChange As Boolean
    Friend Property ShowSurfacingCurves As Object
    Public Property Rendered As Object
    Public Property CurrentlyEditing As Boolean

    Public Property JoinLastWithBottom As Boolean
    Public Property BuildInsertBody As Boolean
    Public Property BuildInsertSurface As Boolean
    Public Property MakeOrthoticFromComponentBody As Boolean
    Public Property AlsoFlattenSoleLayer As Boolean
    Public Property MorphSourceIsLeft As Boolean
    Public Property MorphTargetIsLeft As Boolean
    Public Property FlattenComponentBodyRatherThanLast As Boolean
    Public Property CompressStretchCompensationMultiplier As Double
    Public Property OnlyManualDesignDorsalMedialInferiorOfWaist2Girth As Object
    Public Property CommandProgress As Double
    Public Property CurrentCommandStep As Integer
    Public Property LastSteps As Object
    Public Property InsertSteps As Object
    Public Property HeelSteps As Object
    Public Property CommandSteps As Integer
    Public Property HeelHeightAuto As Boolean
    Public Property BallWidthAuto As Boolean
    Public Property LengthAdapt As Boolean
    Public Property BallGirthAdapt As Boolean
    Public Property InstepGirthAdapt As Boolean
    Public Property LastBodyTemplate As String
    Public Property LastToeTemplate As String
    Public Property InsertTemplate As String
    Public Property BottomTemplate As String
    Public Property IsFootInSession As Boolean
    ''' <summary>
    ''' Starts as Guid.Empty in a new instance until a caller assigns an id.
    ''' </summary>
    Public Property ClippingPlaneID As Guid
    Public Property GirthCurvesConcaveAnglesAutomation As Boolean
    Public Property ArchCSMatchHeelCSAutomation As Boolean
    Public Property AveragingGirthsAutomation As Boolean
    Public Property DashedLineLayerIndex As Integer
    ''' <summary>
    ''' MakeLayers fills every Layer property in this block by reflection, matched on PropertyType.
    ''' Each property's name is also the layer name looked up in the document, so renaming a
    ''' property changes which layer it binds to.
    ''' </summary>
    Public Property LayerLast As Layer
    Public Property LayerLastSurfaces As Layer
    Public Property LayerLastCurves As Layer
    Public Property LayerLastDimensions As Layer
    Public Property LayerLastDimensionLines As Layer

    Public Property LayerInsert As Layer
    Public Property LayerInsertSurfaces As Layer
    Public Property LayerInsertCurves As Layer
    Public Property LayerInsertDimensions As Layer
    Public Property LayerInsertDimensionLines As Layer
    Public Property LayerBottom As Layer
    Public Property LayerHeelSurfaces As Layer
    Public Property LayerHeelCurves As Layer
    Public Property LayerHeelDimensions As Layer
    Public Property LayerHeelDimensionLines As Layer
    Public Property LayerFoot As Layer
    Public Property LayerFootSurfaces As Layer
    Public Property LayerFootSurfacesOrig As Layer
    Public Property LayerFootCurves As Layer
    ''' <summary>
    ''' These Boolean flags start False in a new instance and are only ever set by callers or by
    ''' Create; nothing here reads the layers' current visibility.
    ''' </summary>
    Public Property PreviousIsLayerLastVisible As Boolean
    Public Property PreviousIsLayerLastSurfacesVisible As Boolean
    Public Property PreviousIsLayerLastCurvesVisible As Boolean
    Public Property PreviousIsLayerLastDimensionsVisible As Boolean
    Public Property PreviousIsLayerLastDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerFootwearVisible As Boolean
    Public Property PreviousIsLayerFootwearSurfacesVisible As Boolean
    Public Property PreviousIsLayerFootwearCurvesVisible As Boolean
    Public Property PreviousIsLayerFootwearDimensionsVisible As Boolean
    Public Property PreviousIsLayerFootwearDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerInsertVisible As Boolean
    Public Property PreviousIsLayerInsertSurfacesVisible As Boolean
    Public Property PreviousIsLayerInsertCurvesVisible As Boolean
    Public Property PreviousIsLayerInsertDimensionsVisible As Boolean
    Public Property PreviousIsLayerInsertDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerHeelVisible As Boolean
    Public Property PreviousIsLayerHeelSurfacesVisible As Boolean
    Public Property PreviousIsLayerHeelCurvesVisible As Boolean
    Public Property PreviousIsLayerHeelDimensionsVisible As Boolean
    Public Property PreviousIsLayerHeelDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerInsoleVisible As Boolean
    Public Property PreviousIsLayerInsoleSurfacesVisible As Boolean
    Public Property PreviousIsLayerInsoleCurvesVisible As Boolean
    Public Property PreviousIsLayerInsoleDimensionsVisible As Boolean
    Public Property PreviousIsLayerInsoleDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerShankBoardVisible As Boolean
    Public Property PreviousIsLayerShankBoardSurfacesVisible As Boolean
    Public Property PreviousIsLayerShankBoardCurvesVisible As Boolean
    Public Property PreviousIsLayerShankBoardDimensionsVisible As Boolean
    Public Property PreviousIsLayerShankBoardDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerSoleVisible As Boolean
    Public Property PreviousIsLayerSoleSurfacesVisible As Boolean
    Public Property PreviousIsLayerSoleCurvesVisible As Boolean
    Public Property PreviousIsLayerSoleDimensionsVisible As Boolean
    Public Property PreviousIsLayerSoleDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerTopPieceVisible As Boolean
    Public Property PreviousIsLayerTopPieceSurfacesVisible As Boolean
    Public Property PreviousIsLayerTopPieceCurvesVisible As Boolean
    Public Property PreviousIsLayerTopPieceDimensionsVisible As Boolean
    Public Property PreviousIsLayerTopPieceDimensionLinesVisible As Boolean

    Public Property PreviousIsLayerFootVisible As Boolean
    Public Property PreviousIsLayerFootSurfacesVisible As Boolean
    Public Property PreviousIsLayerFootSurfacesOrigVisible As Boolean
    Public Property PreviousIsLayerFootCurvesVisible As Boolean

    ''' <summary>
    ''' MakeLayers sets each of these to a new ObjectAttributes carrying only a LayerIndex. They
    ''' stay Nothing until MakeLayers has run, and any cast to ObjectAttributes before then yields
    ''' Nothing.
    ''' </summary>
    Public Property LastAttributes As Object
    Public Property LastSurfaceAttributes As Object
    Public Property LastCurveAttributes As Object
    Public Property LastDimensionsAttributes As Object
    Public Property LastDimensionLinesAttributes As Object

    Public Property InsertAttributes As Object
    Public Property InsertSurfaceAttributes As Object
    Public Property InsertCurveAttributes As Object
    Public Property InsertDimensionsAttributes As Object
    Public Property InsertDimensionLinesAttributes As Object

    Public Property SupportAttributes As Object
    Public Property SupportSurfaceAttributes As Object
    Public Property SupportCurveAttributes As Object
    Public Property SupportDimensionsAttributes As Object
    Public Property SupportDimensionLinesAttributes As Object

    Public Property FootAttributes As Object
    Public Property FootSurfaceAttributes As Object
    Public Property FootSurfaceOrigAttributes As Object
    Public Property FootSurfacesOrig As Object
    Public Property FootCurveAttributes As Object
    Public Property IsCLbxyEditingVertical As Object
    Public Property ISCLbxyEditingFromWedgeAngle As Object
    Public Property IsCLbxyEditingUpsideDown As Object
    Public Property PullCurvesToTargetLast As Boolean
    Public Property PullSubDAndMeshesToTargetLast As Boolean
    Public Property DataToMorph As String
    Public Property P2PItterations As Integer
    Public Property M2MItterations As Integer
    Public Property MorphMeshMinEdgeLength As Double
    Public Property P2PCagePointsX As Integer
    Public Property P2PCagePointsY As Integer
    Public Property P2PCagePointsZ As Integer
    Public Property M2MCagePointsX As Integer
    Public Property M2MCagePointsY As Integer
    Public Property M2MCagePointsZ As Integer
    Public Property MorphLast As Boolean
    Public Property MorphComponent As Boolean
    Public Property SecondP2PItterations As Integer
    Public Property SecondM2MItterations As Integer
    Public Property SecondP2PCagePointsX As Integer
    Public Property SecondP2PCagePointsY As Integer
    Public Property SecondP2PCagePointsZ As Integer
    Public Property SecondM2MCagePointsX As Integer
    Public Property SecondM2MCagePointsY As Integer
    Public Property SecondM2MCagePointsZ As Integer

    Public Property DesiredUpperThickness As Double
    Public Property SourceUpperThickness As Double
    Public Property Direction As Boolean
    Public Property Amount As Double
    Public Property RadiusSculpt As Double
    Public Property RadiusSmooth As Double
    Public Property SmoothingMode As Boolean
    Public Property EdgesConstrained As Boolean
    Public Property TopAndBottomConstrained As Boolean
    Public Property PullToFoot As Boolean
    Public Property PullToLast As Boolean
    Public Property ForceForPullingToFoot As Double
    Public Property OffsetForPullingToFoot As Double
    Public Property ForceForPullingToLast As Double
    Public Property OffsetForPullingToLast As Double
    Public Property UpdateInsert As Boolean
    Public Property UpdateComponentBody As Boolean
    Public Property UpdateGirths As Boolean
    Public Property FootFilePath As String
    Public Property PlantarScan As Boolean
    Public Property BuildBespoke As Boolean
    Public Property DorsalScan As Boolean
    Public Property ReduceFootMesh As Boolean
    Public Property FootMeshEdgeCount As Integer
    Public Property CompensateForSockThickness As Boolean
    Public Property OffsetModelSockThickness As Double
    Public Property FootModelScale As Boolean
    Public Property FootModelScaleAmountToScaleBy As Double
    Public Property FootModelRequiresScaling As Double
    Public Property GroundPlaneIsAlreadyOnXYPlane As Boolean
    Public Property Landmarking3D As Boolean
    Public Property MapYToZ As Boolean
    Public Property PosturePreadjusted As Double
    Public Property ScannerGlassRaised As Boolean
    Public Property SourceIsFlatbedScanner As Boolean
    Public Property AdjustForWeightBearingExpansion As Boolean
    Public Property CompensateForDrawingInstrumentDiameter As Boolean
    Public Property DrawingInstrumentDiameter As Double
    Public Property LastTransparency As Double
    Public Property ComponentTransparency As Double
    Public Property InsertTransparency As Double
    Public Property FootTransparency As Double
    Public Property ClippingPlaneName As String

    ''' <summary>
    ''' Copies src into this instance property by property. Value types are duplicated, while
    ''' reference types such as lists and Layer objects end up shared by both instances.
    ''' </summary>
    Public Sub Create(ByVal src As DocumentSettings)
        ' The list comes from src's runtime type and covers only public properties, so Friend
        ' members such as AnimateViewChange, ShowSurfacingCurves and SurfaceLastFlag are left
        ' untouched on Me.
        Dim fields = src.GetType.GetProperties
        For i = 0 To fields.Length - 1
            Dim var = fields(i)
            ' CallByName with CallType.Get reads the property by name through late binding.
            ' Object-typed properties therefore come across with whatever runtime value they hold,
            ' including Nothing.
            Dim newValue = CallByName(src, var.Name, CallType.Get)
            ' CallType.Let assigns by name. This fires the same setter a direct assignment would,
            ' so for auto-properties it simply stores the value.
            CallByName(Me, var.Name, CallType.Let, newValue)
        Next
    End Sub

    ''' <summary>
    ''' Makes each Layer property a layer of doc under the property's name: the layer of that name
    ''' the document holds already, else a new plain one added to it; and each ...Attributes set
    ''' the attributes of the layer declared in the same place of the Layer block.
    ''' </summary>
    Public Sub MakeLayers(ByVal doc As RhinoDoc)
        ' Iterates this class's public properties rather than the runtime type's, so the set of
        ' layers is fixed by what DocumentSettings declares.
        For Each var In GetType(DocumentSettings).GetProperties()
            If var.PropertyType Is GetType(Layer) Then
                ' Passing True makes the search skip deleted layers. A name held only by a deleted
                ' layer therefore counts as missing and leads to a new layer.
                Dim index As Integer = doc.Layers.Find(var.Name, True)
                ' A new Layer with only Name set is added at the document's top level with default
                ' colour and settings. For example, the property LayerFootCurves yields a root
                ' layer named "LayerFootCurves".
                If index < 0 Then index = doc.Layers.Add(New Layer() With {.Name = var.Name})
                ' Stores the document's Layer object fetched by index, replacing any Layer the
                ' property held before, including one copied in by Create.
                var.SetValue(Me, doc.Layers(index))
            End If
        Next
        ' Each call creates a separate ObjectAttributes, so editing one attributes property never
        ' changes another. The lambda reads l.Index, which is why the loop above must have bound
        ' every Layer property first.
        Dim onLayer = Function(l As Layer) New ObjectAttributes() With {.LayerIndex = l.Index}
        LastAttributes = onLayer(LayerLast)
        LastSurfaceAttributes = onLayer(LayerLastSurfaces)
        LastCurveAttributes = onLayer(LayerLastCurves)
        LastDimensionsAttributes = onLayer(LayerLastDimensions)
        LastDimensionLinesAttributes = onLayer(LayerLastDimensionLines)
        InsertAttributes = onLayer(LayerInsert)
        InsertSurfaceAttributes = onLayer(LayerInsertSurfaces)
        InsertCurveAttributes = onLayer(LayerInsertCurves)
        InsertDimensionsAttributes = onLayer(LayerInsertDimensions)
        InsertDimensionLinesAttributes = onLayer(LayerInsertDimensionLines)
        ' The Support group takes its attributes from the Bottom and Heel layers, because no Layer
        ' properties carry a Support name.
        SupportAttributes = onLayer(LayerBottom)
        SupportSurfaceAttributes = onLayer(LayerHeelSurfaces)
        SupportCurveAttributes = onLayer(LayerHeelCurves)
        SupportDimensionsAttributes = onLayer(LayerHeelDimensions)
        SupportDimensionLinesAttributes = onLayer(LayerHeelDimensionLines)
        FootAttributes = onLayer(LayerFoot)
        FootSurfaceAttributes = onLayer(LayerFootSurfaces)
        FootSurfaceOrigAttributes = onLayer(LayerFootSurfacesOrig)
        FootCurveAttributes = onLayer(LayerFootCurves)
    End Sub

    ''' <summary>
    ''' Writes the message to the command line.
    ''' </summary>
    Public Sub ReportError(ByVal message As String)
        ' Uses no state of this instance and writes the text as given, without a prefix or a check
        ' for Nothing.
        RhinoApp.WriteLine(message)
    End Sub

    Public Property InPlaneEditing As Object
    Public Property ShowSurfacesWhenUpdating As Object

    ''' <summary>
    ''' These Friend display settings are skipped by Create, like the other Friend properties, but
    ''' are still part of the serialized fields.
    ''' </summary>
    Friend Property ShowLinearDimensions As Object
    Friend Property ShowAngularDimensions As Object
    Friend Property ShowRadialDimensions As Object
    Friend Property ShowControlPointSpacingDimensions As Object
    Friend Property ShowAnnotationDimensions As Object
    Friend Property SurfaceLastFlag As Boolean

End Class
