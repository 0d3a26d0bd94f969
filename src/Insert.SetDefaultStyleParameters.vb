' Keeps part of Insert's state and two routines that work on it. Guid properties hold handles for
' groove and thickness dimensions and for the foot and last curves, alongside the NurbsCurve
' objects themselves and a few Point3d centers. SetDefaultInsertStyleParameters copies doubles
' from DataTables.GetDouble into the style properties by table index. When UseScaledStyle is True,
' it then overwrites a subset with table values times a factor from the same table.
' ApplyLayerStates snapshots the lock and visibility of five LayerManager layers, opens them up,
' deletes document objects on four of them, passes InsertObjects to ObjectAddOperator.AddObjects,
' and then writes the snapshot back.
Imports Rhino
Imports Rhino.Geometry
Partial Public Class Insert
#Region "Properties"
#Region "Dimension IDs"
    ''' <summary>
    ''' Guid handles for dimension objects. Each one has a same-named double ending in Style instead
    ''' of ID, which SetDefaultInsertStyleParameters sets, so a handle and the value it measures are
    ''' stored apart and setting one leaves the other unchanged.
    ''' </summary>
    Public Property DMedialGroove2LengthID As Guid
    Public Property DMedialGroove23GapID As Guid
    Public Property DMedialGroove3LengthID As Guid
    Public Property DMedialGroove34GapID As Guid
    Public Property DMedialGroove4LengthID As Guid
    Public Property DLateralGroove1StartID As Guid
    Public Property DLateralGroove1LengthID As Guid
    Public Property DLateralGroove12GapID As Guid
    Public Property DLateralGroove2LengthID As Guid
    Public Property DLateralGroove23GapID As Guid
    Public Property DLateralGroove3LengthID As Guid
    Public Property DLateralGroove34GapID As Guid
    Public Property DLateralGroove4LengthId As Guid
    Public Property DSandalThicknessID As Guid
    Public Property DSandalToeThicknessID As Guid
#End Region
#Region "GetNurbsCurves"
    ''' <summary>
    ''' Curve geometry for the foot and the last, with four extra last curves that have no foot
    ''' counterpart. Each curve pairs by name with a Guid property ending in ID below; both are
    ''' plain auto-properties, so replacing a curve does not update its ID, or the reverse.
    ''' </summary>
    Public Property FootCurveHProfileCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveHContactCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveHCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveA1CS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveA2CS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveA3CS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveMlCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveMmCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveTCS As Rhino.Geometry.NurbsCurve
    Public Property FootCurveSpineAnterior As Rhino.Geometry.NurbsCurve
    Public Property LastCurveHProfileCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveHContactCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveHCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveA1CS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveA2CS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveA3CS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveMlCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveMmCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveTCS As Rhino.Geometry.NurbsCurve
    Public Property LastCurveSpineAnterior As Rhino.Geometry.NurbsCurve
    Public Property LastCurveCLbcxz As Rhino.Geometry.NurbsCurve
    Public Property LastCurveCHp As Rhino.Geometry.NurbsCurve
    Public Property LastCurveCLt As Rhino.Geometry.NurbsCurve
    Public Property LastCurveCDp As Rhino.Geometry.NurbsCurve
    ''' <summary>
    ''' Guid handles paired by name with the curve properties above, one per curve.
    ''' </summary>
    Public Property FootCurveHProfileCSID As Guid
    Public Property FootCurveHContactCSID As Guid
    Public Property FootCurveHCSID As Guid
    Public Property FootCurveA1CSID As Guid
    Public Property FootCurveA2CSID As Guid
    Public Property FootCurveA3CSID As Guid
    Public Property FootCurveMlCSID As Guid
    Public Property FootCurveMmCSID As Guid
    Public Property FootCurveTCSID As Guid
    Public Property FootCurveSpineAnteriorID As Guid
    Public Property LastCurveHProfileCSID As Guid
    Public Property LastCurveHContactCSID As Guid
    Public Property LastCurveHCSID As Guid
    Public Property LastCurveA1CSID As Guid
    Public Property LastCurveA2CSID As Guid
    Public Property LastCurveA3CSID As Guid
    Public Property LastCurveMlCSID As Guid
    Public Property LastCurveMmCSID As Guid
    Public Property LastCurveTCSID As Guid
    Public Property LastCurveSpineAnteriorID As Guid
    Public Property LastCurveCLbcxzID As Guid
    Public Property LastCurveCHpID As Guid
    Public Property LastCurveCLtID As Guid
    Public Property LastCurveCDpID As Guid
#End Region
#Region "GetCenterPoints"
    ''' <summary>
    ''' Point3d is a structure, so each of these holds the structure's default value until assigned
    ''' and can never be a null reference.
    ''' </summary>
    Public Property Mc As Geometry.Point3d
    Public Property MetPadCenter As Geometry.Point3d
    Public Property ToeCrestCenter As Geometry.Point3d
    Public Property SpineMmOnBLB As Geometry.Point3d
    Public Property MmCSCenterPoint As Geometry.Point3d
#End Region
#End Region
    ''' <summary>
    ''' Resets the style values to table defaults by reading DataTables.GetDouble at fixed indices.
    ''' Every property is written unconditionally, so any style value set earlier on this instance
    ''' is overwritten, and two calls give the same result as one while the table and UseScaledStyle
    ''' stay unchanged.
    ''' </summary>
    Public Sub SetDefaultInsertStyleParameters()
        ' Indices repeat across properties, so these properties share a source rather than a fixed
        ' value: index 83 feeds DMedialGroove2LengthStyle, DLateralGroove12GapStyle, CPPLStyle and
        ' ThongSlotREStyle, and changing that one table entry moves all four.
        Me.DMedialGroove1StartStyle = DataTables.GetDouble(224)
        Me.DMedialGroove1LengthStyle = DataTables.GetDouble(225)
        Me.DMedialGroove2LengthStyle = DataTables.GetDouble(83)
        Me.DMedialGroove23GapStyle = DataTables.GetDouble(14)
        Me.DMedialGroove3LengthStyle = DataTables.GetDouble(226)
        Me.DMedialGroove34GapStyle = DataTables.GetDouble(227)
        Me.DMedialGroove4LengthStyle = DataTables.GetDouble(25)
        Me.DLateralGroove1StartStyle = DataTables.GetDouble(228)
        Me.DLateralGroove1LengthStyle = DataTables.GetDouble(229)
        Me.DLateralGroove12GapStyle = DataTables.GetDouble(83)
        Me.DLateralGroove2LengthStyle = DataTables.GetDouble(13)
        Me.DLateralGroove23GapStyle = DataTables.GetDouble(38)
        Me.DLateralGroove3LengthStyle = DataTables.GetDouble(13)
        Me.DLateralGroove34GapStyle = DataTables.GetDouble(38)
        Me.DLateralGroove4LengthStyle = DataTables.GetDouble(30)
        Me.DSandalThicknessStyle = DataTables.GetDouble(5)
        Me.DSandalToeThicknessStyle = DataTables.GetDouble(28)
        Me.DInsoleThicknessStyle = DataTables.GetDouble(28)
        Me.DInsoleToeThicknessStyle = DataTables.GetDouble(28)
        Me.InsoleCurveMcxStyle = DataTables.GetDouble(21)
        Me.InsoleCurveAcxStyle = DataTables.GetDouble(230)
        Me.InsoleCurveMlcxStyle = DataTables.GetDouble(14)
        Me.InsoleCurveA1cxStyle = DataTables.GetDouble(228)
        Me.InsoleCurveA2cxStyle = DataTables.GetDouble(231)
        Me.InsoleCurveA3cxStyle = DataTables.GetDouble(232)
        Me.InsoleCurveMmcxStyle = DataTables.GetDouble(232)
        Me.InsoleCurveTcxStyle = DataTables.GetDouble(33)
        Me.InsoleCurveDcxStyle = DataTables.GetDouble(233)
        Me.InsoleCurveEcxStyle = DataTables.GetDouble(227)
        Me.CMBLStyle = DataTables.GetDouble(16)
        Me.CPPLStyle = DataTables.GetDouble(83)
        Me.CPLStyle = DataTables.GetDouble(92)
        Me.ThongSlotREStyle = DataTables.GetDouble(83)
        Me.ThongSlotLEStyle = DataTables.GetDouble(16)
        Me.SandalOutlineStyle = DataTables.GetDouble(16)
        Me.SandalSurfaceStyle = DataTables.GetDouble(16)
        Me.SandalSurfaceLSStyle = DataTables.GetDouble(16)
        Me.SandalToeSurfaceStyle = DataTables.GetDouble(14)
        Me.SandalToeSurfaceLSStyle = DataTables.GetDouble(38)
        Me.PinSurfaceStyle = DataTables.GetDouble(38)
        Me.InsoleOutlineStyle = DataTables.GetDouble(38)
        Me.InsoleSurfaceStyle = DataTables.GetDouble(38)
        Me.InsoleSurfaceLSStyle = DataTables.GetDouble(234)
        Me.InsoleSurfaceFixStyle = DataTables.GetDouble(235)
        Me.InsoleSurfaceFixLSStyle = DataTables.GetDouble(236)
        Me.CompositeCurveStyle = DataTables.GetDouble(61)
        Me.GridBlockLengthStyle = DataTables.GetDouble(38)
        Me.GridBlockGapStyle = DataTables.GetDouble(61)
        Me.GridRowStyle = DataTables.GetDouble(38)
        Me.GridColStyle = DataTables.GetDouble(237)
        Me.GridBlockStyle = DataTables.GetDouble(237)
        Me.GridBlockPolylineStyle = DataTables.GetDouble(238)
        Me.GridBlockCurveStyle = DataTables.GetDouble(238)
        Me.GridBlockPointStyle = DataTables.GetDouble(61)
        Me.SolnetiaInsertDataStyle = DataTables.GetDouble(38)
        Me.DimensionCircleStyle = DataTables.GetDouble(61)
        ' StyleParameter57 onward are filled in name order, but the number in each name is not the
        ' index read: StyleParameter57 reads 38 and StyleParameter58 reads 239, so take the index
        ' from the line itself.
        Me.StyleParameter57 = DataTables.GetDouble(38)
        Me.StyleParameter58 = DataTables.GetDouble(239)
        Me.StyleParameter59 = DataTables.GetDouble(239)
        Me.StyleParameter60 = DataTables.GetDouble(240)
        Me.StyleParameter61 = DataTables.GetDouble(241)
        Me.StyleParameter62 = DataTables.GetDouble(38)
        Me.StyleParameter63 = DataTables.GetDouble(242)
        Me.StyleParameter64 = DataTables.GetDouble(64)
        Me.StyleParameter65 = DataTables.GetDouble(53)
        Me.StyleParameter66 = DataTables.GetDouble(61)
        Me.StyleParameter67 = DataTables.GetDouble(242)
        Me.StyleParameter68 = DataTables.GetDouble(243)
        Me.StyleParameter69 = DataTables.GetDouble(244)
        Me.StyleParameter70 = DataTables.GetDouble(245)
        Me.StyleParameter71 = DataTables.GetDouble(246)
        Me.StyleParameter72 = DataTables.GetDouble(38)
        Me.StyleParameter73 = DataTables.GetDouble(242)
        Me.StyleParameter74 = DataTables.GetDouble(64)
        Me.StyleParameter75 = DataTables.GetDouble(242)
        Me.StyleParameter76 = DataTables.GetDouble(53)
        Me.StyleParameter77 = DataTables.GetDouble(64)
        Me.StyleParameter78 = DataTables.GetDouble(53)
        Me.StyleParameter79 = DataTables.GetDouble(64)
        Me.StyleParameter80 = DataTables.GetDouble(53)
        Me.StyleParameter81 = DataTables.GetDouble(247)
        Me.StyleParameter82 = DataTables.GetDouble(244)
        Me.StyleParameter83 = DataTables.GetDouble(248)
        Me.StyleParameter84 = DataTables.GetDouble(249)
        Me.StyleParameter85 = DataTables.GetDouble(38)
        Me.StyleParameter86 = DataTables.GetDouble(242)
        Me.StyleParameter87 = DataTables.GetDouble(53)
        Me.StyleParameter88 = DataTables.GetDouble(61)
        Me.StyleParameter89 = DataTables.GetDouble(23)
        Me.StyleParameter90 = DataTables.GetDouble(64)
        Me.StyleParameter91 = DataTables.GetDouble(53)
        Me.StyleParameter92 = DataTables.GetDouble(64)
        Me.StyleParameter93 = DataTables.GetDouble(53)
        Me.StyleParameter94 = DataTables.GetDouble(243)
        Me.StyleParameter95 = DataTables.GetDouble(244)
        Me.StyleParameter96 = DataTables.GetDouble(231)
        Me.StyleParameter97 = DataTables.GetDouble(92)
        Me.StyleParameter98 = DataTables.GetDouble(38)
        Me.StyleParameter99 = DataTables.GetDouble(53)
        Me.StyleParameter100 = DataTables.GetDouble(38)
        Me.StyleParameter101 = DataTables.GetDouble(53)
        Me.StyleParameter102 = DataTables.GetDouble(64)
        Me.StyleParameter103 = DataTables.GetDouble(53)
        Me.StyleParameter104 = DataTables.GetDouble(64)
        Me.StyleParameter105 = DataTables.GetDouble(5)
        Me.StyleParameter106 = DataTables.GetDouble(15)
        Me.StyleParameter107 = DataTables.GetDouble(15)
        Me.StyleParameter108 = DataTables.GetDouble(227)
        Me.StyleParameter109 = DataTables.GetDouble(227)
        Me.StyleParameter110 = DataTables.GetDouble(38)
        Me.StyleParameter111 = DataTables.GetDouble(23)
        Me.StyleParameter112 = DataTables.GetDouble(38)
        Me.StyleParameter113 = DataTables.GetDouble(23)
        Me.StyleParameter114 = DataTables.GetDouble(64)
        Me.StyleParameter115 = DataTables.GetDouble(53)
        Me.StyleParameter116 = DataTables.GetDouble(64)
        Me.StyleParameter117 = DataTables.GetDouble(53)
        Me.StyleParameter118 = DataTables.GetDouble(250)
        Me.StyleParameter119 = DataTables.GetDouble(250)
        Me.StyleParameter120 = DataTables.GetDouble(251)
        Me.StyleParameter121 = DataTables.GetDouble(252)
        Me.StyleParameter122 = DataTables.GetDouble(23)
        Me.StyleParameter123 = DataTables.GetDouble(23)
        Me.StyleParameter124 = DataTables.GetDouble(38)
        Me.StyleParameter125 = DataTables.GetDouble(38)
        Me.StyleParameter126 = DataTables.GetDouble(250)
        Me.StyleParameter127 = DataTables.GetDouble(250)
        Me.StyleParameter128 = DataTables.GetDouble(227)
        Me.StyleParameter129 = DataTables.GetDouble(227)
        ' Runs only after every default above has been written, so any property absent from this
        ' block keeps its unscaled default whether or not UseScaledStyle is set; the groove and
        ' thickness values, for instance, are never scaled here.
        If Me.UseScaledStyle Then
            ' The factor is read once and applied by plain multiplication: if index 233 returned 4
            ' and index 3 returned 1.5, InsoleCurveDcxStyle would end at 6. A factor of 1 leaves
            ' each value equal to its table entry.
            Dim scaleFactor As Double = DataTables.GetDouble(3)
            Me.InsoleCurveDcxStyle = DataTables.GetDouble(233) * scaleFactor
            ' A scaled value does not always come from the entry its default used.
            ' InsoleCurveEcxStyle defaulted from index 227 but is rebuilt from 233, so even with a
            ' factor of 1 it changes whenever those two entries differ.
            Me.InsoleCurveEcxStyle = DataTables.GetDouble(233) * scaleFactor
            ' CMBLStyle, CPPLStyle, CPLStyle and ThongSlotREStyle took their defaults from indices
            ' 16, 83, 92 and 83. All four are rebuilt from index 253 here, so in scaled mode they
            ' are always equal to each other.
            Me.CMBLStyle = DataTables.GetDouble(253) * scaleFactor
            Me.CPPLStyle = DataTables.GetDouble(253) * scaleFactor
            Me.CPLStyle = DataTables.GetDouble(253) * scaleFactor
            Me.ThongSlotREStyle = DataTables.GetDouble(253) * scaleFactor
            ' ThongSlotLEStyle and the three sandal outline and surface values move from index 16
            ' to 233, joining InsoleCurveDcxStyle and InsoleCurveEcxStyle on one entry.
            Me.ThongSlotLEStyle = DataTables.GetDouble(233) * scaleFactor
            Me.SandalOutlineStyle = DataTables.GetDouble(233) * scaleFactor
            Me.SandalSurfaceStyle = DataTables.GetDouble(233) * scaleFactor
            Me.SandalSurfaceLSStyle = DataTables.GetDouble(233) * scaleFactor
            Me.InsoleSurfaceFixStyle = DataTables.GetDouble(235) * scaleFactor
            Me.GridBlockPolylineStyle = DataTables.GetDouble(238) * scaleFactor
            Me.GridBlockCurveStyle = DataTables.GetDouble(238) * scaleFactor
            ' Some StyleParameter values switch entry in scaled mode: StyleParameter60 goes from
            ' 240 to 254, StyleParameter70 from 245 to 255 and StyleParameter71 from 246 to 249.
            ' Others, such as StyleParameter61 and StyleParameter68, keep their index and only
            ' gain the factor.
            Me.StyleParameter60 = DataTables.GetDouble(254) * scaleFactor
            Me.StyleParameter61 = DataTables.GetDouble(241) * scaleFactor
            Me.StyleParameter68 = DataTables.GetDouble(243) * scaleFactor
            Me.StyleParameter69 = DataTables.GetDouble(244) * scaleFactor
            Me.StyleParameter70 = DataTables.GetDouble(255) * scaleFactor
            Me.StyleParameter71 = DataTables.GetDouble(249) * scaleFactor
            Me.StyleParameter81 = DataTables.GetDouble(247) * scaleFactor
            Me.StyleParameter82 = DataTables.GetDouble(244) * scaleFactor
            Me.StyleParameter83 = DataTables.GetDouble(256) * scaleFactor
            Me.StyleParameter84 = DataTables.GetDouble(249) * scaleFactor
            Me.StyleParameter94 = DataTables.GetDouble(243) * scaleFactor
            Me.StyleParameter95 = DataTables.GetDouble(244) * scaleFactor
            Me.StyleParameter96 = DataTables.GetDouble(255) * scaleFactor
            Me.StyleParameter97 = DataTables.GetDouble(249) * scaleFactor
            ' StyleParameter106 and StyleParameter107 both defaulted from index 15 but split here
            ' onto 257 and 258. StyleParameter108 and StyleParameter109 shared 227 and split onto
            ' 259 and 252, so pairs that are equal in the unscaled style can differ once scaled.
            Me.StyleParameter106 = DataTables.GetDouble(257) * scaleFactor
            Me.StyleParameter107 = DataTables.GetDouble(258) * scaleFactor
            Me.StyleParameter108 = DataTables.GetDouble(259) * scaleFactor
            Me.StyleParameter109 = DataTables.GetDouble(252) * scaleFactor
            ' Among the last eight, StyleParameter120 moves from 251 and StyleParameter128 and
            ' StyleParameter129 move from 227, all to 252. In scaled mode 120, 121, 128 and 129
            ' therefore share one entry, while 118, 119, 126 and 127 share 250.
            Me.StyleParameter118 = DataTables.GetDouble(250) * scaleFactor
            Me.StyleParameter119 = DataTables.GetDouble(250) * scaleFactor
            Me.StyleParameter120 = DataTables.GetDouble(252) * scaleFactor
            Me.StyleParameter121 = DataTables.GetDouble(252) * scaleFactor
            Me.StyleParameter126 = DataTables.GetDouble(250) * scaleFactor
            Me.StyleParameter127 = DataTables.GetDouble(250) * scaleFactor
            Me.StyleParameter128 = DataTables.GetDouble(252) * scaleFactor
            Me.StyleParameter129 = DataTables.GetDouble(252) * scaleFactor
        End If
    End Sub
    ''' <summary>
    ''' Clears the point, text, text style and hatch layers, deletes InsertObjects, then returns all
    ''' five layers to the lock and visibility they had on entry. The restore runs only at the end,
    ''' so if a step before it throws, the layers are left unlocked and visible.
    ''' </summary>
    Friend Function ApplyLayerStates(ByVal doc As Rhino.RhinoDoc) As Object
        ' Snapshot each layer's lock and visibility before anything changes. These ten locals are
        ' the only record of the entry state, so the unlock block below must stay after them.
        Dim isGroupLocked As Boolean = LayerManager.Instance.Layers.GroupLayer.IsLocked
        Dim isTextLocked As Boolean = LayerManager.Instance.Layers.TextLayer.IsLocked
        Dim isPointLocked As Boolean = LayerManager.Instance.Layers.PointLayer.IsLocked
        Dim isHatchLocked As Boolean = LayerManager.Instance.Layers.HatchLayer.IsLocked
        Dim isTextStyleLocked As Boolean = LayerManager.Instance.Layers.TextStyleLayer.IsLocked
        Dim isGroupVisible As Boolean = LayerManager.Instance.Layers.GroupLayer.IsVisible
        Dim isTextVisible As Boolean = LayerManager.Instance.Layers.TextLayer.IsVisible
        Dim isPointVisible As Boolean = LayerManager.Instance.Layers.PointLayer.IsVisible
        Dim isHatchVisible As Boolean = LayerManager.Instance.Layers.HatchLayer.IsVisible
        Dim isTextStyleVisible As Boolean = LayerManager.Instance.Layers.TextStyleLayer.IsVisible

        ' Each layer is unlocked, shown and committed before any object is touched, so the delete
        ' loop and the AddObjects call run with all five layers open. GroupLayer is opened too,
        ' even though the loop never deletes from it.
        LayerManager.Instance.Layers.GroupLayer.IsLocked = False
        LayerManager.Instance.Layers.GroupLayer.IsVisible = True
        LayerManager.Instance.Layers.GroupLayer.CommitChanges()
        LayerManager.Instance.Layers.PointLayer.IsLocked = False
        LayerManager.Instance.Layers.PointLayer.IsVisible = True
        LayerManager.Instance.Layers.PointLayer.CommitChanges()
        LayerManager.Instance.Layers.TextLayer.IsLocked = False
        LayerManager.Instance.Layers.TextLayer.IsVisible = True
        LayerManager.Instance.Layers.TextLayer.CommitChanges()
        LayerManager.Instance.Layers.TextStyleLayer.IsLocked = False
        LayerManager.Instance.Layers.TextStyleLayer.IsVisible = True
        LayerManager.Instance.Layers.TextStyleLayer.CommitChanges()
        LayerManager.Instance.Layers.HatchLayer.IsLocked = False
        LayerManager.Instance.Layers.HatchLayer.IsVisible = True
        LayerManager.Instance.Layers.HatchLayer.CommitChanges()

        ' An object is deleted when its layer index equals that of the point, text, text style or
        ' hatch layer. VB's Or has no short-circuit, so all four comparisons are evaluated, which
        ' costs only reads here. Objects on any other layer, GroupLayer included, are kept.
        For Each obj As DocObjects.RhinoObject In doc.Objects
            If obj.Attributes.LayerIndex = LayerManager.Instance.Layers.PointLayer.Index Or obj.Attributes.LayerIndex = LayerManager.Instance.Layers.TextLayer.Index Or obj.Attributes.LayerIndex = LayerManager.Instance.Layers.TextStyleLayer.Index Or obj.Attributes.LayerIndex = LayerManager.Instance.Layers.HatchLayer.Index Then
                ' The True argument is RhinoCommon's quiet flag, so a delete that fails shows no
                ' message and the loop goes on.
                doc.Objects.Delete(obj, True)
            End If
        Next
        ' Runs before the restore, so the InsertObjects object is deleted while its layer is still
        ' unlocked and visible.
        ObjectAddOperator.AddObjects(doc.Objects, Me.InsertObjects, True)

        ' Locks are only ever set back to True. Every layer was unlocked above, so one that was
        ' unlocked on entry already matches its snapshot and needs no write; a hatch layer locked
        ' on entry, for example, was opened for the loop and is locked again here.
        If isGroupLocked Then
            LayerManager.Instance.Layers.GroupLayer.IsLocked = True
            LayerManager.Instance.Layers.GroupLayer.CommitChanges()
        End If
        If isTextLocked Then
            LayerManager.Instance.Layers.TextLayer.IsLocked = True
            LayerManager.Instance.Layers.TextLayer.CommitChanges()
        End If
        If isPointLocked Then
            LayerManager.Instance.Layers.PointLayer.IsLocked = True
            LayerManager.Instance.Layers.PointLayer.CommitChanges()
        End If
        If isHatchLocked Then
            LayerManager.Instance.Layers.HatchLayer.IsLocked = True
            LayerManager.Instance.Layers.HatchLayer.CommitChanges()
        End If
        If isTextStyleLocked Then
            LayerManager.Instance.Layers.TextStyleLayer.IsLocked = True
            LayerManager.Instance.Layers.TextStyleLayer.CommitChanges()
        End If
        ' Both branches write the saved flag, so the net effect is IsVisible equal to its entry
        ' value plus a commit on every layer, whether or not it changed. Visibility is restored
        ' after the locks, so a layer locked on entry is already locked again when its visibility
        ' is written back.
        If isGroupVisible Then
            LayerManager.Instance.Layers.GroupLayer.IsVisible = True
            LayerManager.Instance.Layers.GroupLayer.CommitChanges()
        Else
            LayerManager.Instance.Layers.GroupLayer.IsVisible = False
            LayerManager.Instance.Layers.GroupLayer.CommitChanges()
        End If
        If isTextVisible Then
            LayerManager.Instance.Layers.TextLayer.IsVisible = True
            LayerManager.Instance.Layers.TextLayer.CommitChanges()
        Else
            LayerManager.Instance.Layers.TextLayer.IsVisible = False
            LayerManager.Instance.Layers.TextLayer.CommitChanges()
        End If
        If isPointVisible Then
            LayerManager.Instance.Layers.PointLayer.IsVisible = True
            LayerManager.Instance.Layers.PointLayer.CommitChanges()
        Else
            LayerManager.Instance.Layers.PointLayer.IsVisible = False
            LayerManager.Instance.Layers.PointLayer.CommitChanges()
        End If
        If isHatchVisible Then
            LayerManager.Instance.Layers.HatchLayer.IsVisible = True
            LayerManager.Instance.Layers.HatchLayer.CommitChanges()
        Else
            LayerManager.Instance.Layers.HatchLayer.IsVisible = False
            LayerManager.Instance.Layers.HatchLayer.CommitChanges()
        End If
        ' TextStyleLayer is written last. Once this block ends, each of the five layers carries
        ' both flags from its snapshot.
        If isTextStyleVisible Then
            LayerManager.Instance.Layers.TextStyleLayer.IsVisible = True
            LayerManager.Instance.Layers.TextStyleLayer.CommitChanges()
        Else
            LayerManager.Instance.Layers.TextStyleLayer.IsVisible = False
            LayerManager.Instance.Layers.TextStyleLayer.CommitChanges()
        End If
    End Function

End Class
