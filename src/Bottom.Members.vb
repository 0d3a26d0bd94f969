' Members of Bottom that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Bottom
    ' AdjustOrthoticToBlank: the bottom's plane is its heel profile's local plane.
    Public Property Plane As Plane
        Get
            Return HeelProfileLocalPlane
        End Get
        Set(value As Plane)
            HeelProfileLocalPlane = value
        End Set
    End Property
    ' The build buttons
    ' The sole's 2D curves, couplers and test curves that CommitObject (Bottom.CommitObject.vb) adds, each
    ' with the id it keeps, and the switch it reads.
    Public Property ChangeHole As Boolean
    Public Property Bottom2D As Curve
    Public Property Bottom2DID As Guid
    Public Property BottomL2D As Curve
    Public Property BottomL2DID As Guid
    Public Property BottomR2D As Curve
    Public Property BottomR2DID As Guid
    Public Property BottomD2D As Curve
    Public Property BottomD2DID As Guid
    Public Property Coupler2D_Upper As Curve
    Public Property Coupler2D_UpperID As Guid
    Public Property Coupler2D_Upper2 As Curve
    Public Property Coupler2D_Upper2ID As Guid
    Public Property Inner2D_U_testC As Curve
    Public Property Inner2D_U_testCID As Guid
    Public Property Inner2D_L_testC As Curve
    Public Property Inner2D_L_testCID As Guid
    Public Property TapeL_15 As Curve
    Public Property TapeL_15ID As Guid
    Public Property TapeR_15 As Curve
    Public Property TapeR_15ID As Guid
    Public Property MidU_30r As Curve
    Public Property MidU_30rID As Guid
    Public Property MidC As Curve
    Public Property MidCID As Guid
    Public Property MidD_30r As Curve
    Public Property MidD_30rID As Guid
    Public Property Mid2DL_testC As Curve
    Public Property Mid2DL_testCID As Guid
    Public Property Outer2D_U_testC As Curve
    Public Property Outer2D_U_testCID As Guid
    Public Property Outer2D_D_testC As Curve
    Public Property Outer2D_D_testCID As Guid
    ' A document object, not geometry, so the bottom's binary form leaves it out.
    <NonSerialized> Private _Coupler2D As Rhino.DocObjects.CurveObject
    Public Property Coupler2D As Rhino.DocObjects.CurveObject
        Get
            Return _Coupler2D
        End Get
        Set(value As Rhino.DocObjects.CurveObject)
            _Coupler2D = value
        End Set
    End Property
    Public Property Coupler2DID As Guid

    ''' <summary>
    ''' Commits the bottom's objects for the bottom types: the full add of CommitObject (no
    ''' cancel), whose result it returns.
    ''' </summary>
    Friend Function CommitBottom(ByVal doc As RhinoDoc) As Boolean
        Return CommitObject(doc, False)
    End Function
    ' New build
    ''' <summary>
    ''' The bottom's number parameters by name, for RunBrariRexBuild and ApplyPodSettings, which set
    ''' them back by name (the twin of Last.CollectLastToeStyleParameters and
    ''' Insert.CollectInsertStyleParameters).
    ''' </summary>
    Public Sub CollectBottomStyleParameters(ByRef BottomStyleParameterDictionary As Dictionary(Of String, Double))
        For Each prop As Reflection.PropertyInfo In GetType(Bottom).GetProperties()
            If prop.PropertyType Is GetType(Double) AndAlso prop.CanWrite Then BottomStyleParameterDictionary(prop.Name) = CDbl(prop.GetValue(Me))
        Next
    End Sub
    ' Commands that change the last
    ' ChangeBottomStyle: the bottom's inclusion, its type number and its back-edge shape number.
    Public Property IsActive As Boolean
        Get
            Return IncludeBottom
        End Get
        Set(value As Boolean)
            IncludeBottom = value
        End Set
    End Property
    Public Property StyleValue As Double
        Get
            Return BottomTypeByNumber
        End Get
        Set(value As Double)
            BottomTypeByNumber = value
        End Set
    End Property
    Public Property EdgeValue As Double
        Get
            Return BackEdgeShapeByNumber
        End Get
        Set(value As Double)
            BackEdgeShapeByNumber = value
        End Set
    End Property
    ' Morph: AdjustBottomComponentParameterization's type by number, as its twin
    ' ChangeComponentParameterization writes it.
    Friend Property Parameterization As Double
        Get
            Return BottomTypeByNumber
        End Get
        Set(value As Double)
            BottomTypeByNumber = value
        End Set
    End Property
    ' Orthotics: the flatten form's bottom depth and wall style, read by no flattening step:
    ' FlattenBottomSides offsets by the sole wall's offset (OffsetDistance, below), FlattenSole by none.
    Public Property FlattenDepth As Double
    Public Property LateralWall As String
    ' The bottom is valid when its main body is a valid brep.
    Public Function IsValid() As Boolean
        Return BodyMain IsNot Nothing AndAlso BodyMain.IsValid
    End Function
    Public Function SoleBrep() As Brep
        Return SoleBottom
    End Function
    Public Function SideBrep() As Brep
        Return BottomSideWall
    End Function
    Public Function BlandBrep() As Brep
        Return BodyMain
    End Function
    Public Function OffsetDistance() As Double
        Return SoleWallThicknessOffset
    End Function
    ' The dialog MaterialThicknesses saves its boxes here, box N into ThicknessN
    Public Property Thickness1 As Double
    Public Property Thickness3 As Double
    Public Property Thickness5 As Double
    Public Property Thickness7 As Double
    Public Property Thickness9 As Double
    Public Property Thickness11 As Double
    Public Property Thickness14 As Double
    Public Property Thickness17 As Double
    Public Property Thickness19 As Double
    Public Property Thickness20 As Double
    Public Property Thickness22 As Double
    Public Property Thickness24 As Double
    Public Property Thickness28 As Double
    Public Property Thickness30 As Double
    Public Property Thickness32 As Double
    Public Property Thickness35 As Double
    Public Property Thickness38 As Double
    Public Property Thickness40 As Double
    ' CreateTopPiece: the top piece's thickness, and the heel bottom's width (its cut lies
    ' at the forward offset plus the width).
    Public Property Thickness As Double
        Get
            Return TopPieceThickness
        End Get
        Set(value As Double)
            TopPieceThickness = value
        End Set
    End Property
    Public Property Width As Double
        Get
            Return HeelBottomWidth
        End Get
        Set(value As Double)
            HeelBottomWidth = value
        End Set
    End Property
    ' Print preparation: the bottom's print value and mode
    Public Property PrintValue As Integer
    Public Property PrintMode As String
    ' Feet: the part's document objects as the edit-curve command draws, highlights,
    ' selects, shows and hides them (PartDocumentObjects).
    Friend Sub Draw(doc As RhinoDoc)
        PartDocumentObjects.Draw(Me, doc)
    End Sub
    Friend Sub Highlight(doc As RhinoDoc)
        PartDocumentObjects.Highlight(Me, doc)
    End Sub
    Friend Sub SelectObjects(doc As RhinoDoc, addToSelection As Boolean)
        PartDocumentObjects.SelectObjects(Me, doc, addToSelection)
    End Sub
    ' Feet: the bottom's style defaults before imported parameters are applied
    ' (ImportParameters), the twin of Insert.SetDefaultInsertStyleParameters: the prototype
    ' bottom's style values.
    Public Sub SetDefaultBottomStyleParameters()
        Dim prototype As Bottom = BrariRex.BrariRexPlugIn.Instance.BottomPrototype
        If prototype Is Nothing OrElse prototype Is Me Then Return
        Dim defaults As New Dictionary(Of String, Double)
        prototype.CollectBottomStyleParameters(defaults)
        For Each entry As KeyValuePair(Of String, Double) In defaults
            GetType(Bottom).GetProperty(entry.Key).SetValue(Me, entry.Value)
        Next
    End Sub
    ' VacuumForm: the bottom the vacuum form fits to the new form.
    ''' <summary>The bottom exists when it is included (as BrepExistenceCheck reads it).</summary>
    Public Function Exists() As Boolean
        Return IncludeBottom
    End Function
    ''' <summary>The bottom's body as a SubD (BodyMainSubD).</summary>
    Public Property SubD As Rhino.Geometry.SubD
        Get
            Return BodyMainSubD
        End Get
        Set(value As Rhino.Geometry.SubD)
            BodyMainSubD = value
        End Set
    End Property
    Public Property SubDID As Guid
        Get
            Return BodyMainSubDID
        End Get
        Set(value As Guid)
            BodyMainSubDID = value
        End Set
    End Property
    ''' <summary>The bottom's body (BodyMain).</summary>
    Public Property Brep As Rhino.Geometry.Brep
        Get
            Return BodyMain
        End Get
        Set(value As Rhino.Geometry.Brep)
            BodyMain = value
        End Set
    End Property
    Public Property AutoFit As Boolean
End Class
