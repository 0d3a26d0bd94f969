''' <summary>
''' Gathers small shared wrappers, most of which return one Curve, NurbsCurve, Plane, Point3d or
''' Brep property of a Last; several classes give two or three method names for the same property. A
''' few wrap geometry work instead: a control-point curve from points, DivideByCount parameters, the
''' dot product from Vector3d.Multiply, Curve.Trim to an interval, a vector sum, and
''' BrepOperations.BuildCurveFromPlane. Holder492 and Holder533 return DocumentSettings values typed
''' as Object, so callers receive them untyped. Holder425.SetValue, the only writer, stores
''' Arch2GirthLocalPlane on a Last, which Holder193 reads back. No class keeps state, so call order
''' does not matter.
''' </summary>
Friend NotInheritable Class Holder118
    Friend Shared Function ancc(points As IEnumerable(Of Rhino.Geometry.Point3d)) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateControlPointCurve(points)
    End Function
End Class
Friend NotInheritable Class Holder143
    Friend Shared Function DivideParameters(curve As Rhino.Geometry.Curve, segmentCount As Integer, includeEnds As Boolean) As Double()
        Return curve.DivideByCount(segmentCount, includeEnds)
    End Function
End Class
Friend NotInheritable Class Holder151
    Friend Shared Function Evaluate(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.Multiply(a, b)
    End Function
End Class
Friend NotInheritable Class Holder086
    Friend Shared Function GetGeometry(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CLb
    End Function
End Class
Friend NotInheritable Class Holder492
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.IsCLbxyEditingUpsideDown
    End Function
End Class
Friend NotInheritable Class Holder533
    Friend Shared Function Read(ByVal s As DocumentSettings) As Object
        Return s.InPlaneEditing
    End Function
End Class

Friend NotInheritable Class Holder079
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASTCmp
    End Function
End Class

Friend NotInheritable Class Holder077
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASTCma
    End Function
End Class
Friend NotInheritable Class Holder543
    Friend Shared Function Trim(curve As Rhino.Geometry.Curve, domain As Rhino.Geometry.Interval) As Rhino.Geometry.Curve
        Return curve.Trim(domain)
    End Function
End Class
Friend NotInheritable Class Holder114
    Friend Shared Function Build(startPoint As Rhino.Geometry.Point3d, endPoint As Rhino.Geometry.Point3d, direction As Rhino.Geometry.Vector3d, lengthFactor As Double) As Rhino.Geometry.NurbsCurve
        Return BrepOperations.BuildCurveFromPlane(startPoint, endPoint, direction, lengthFactor)
    End Function
End Class

Friend NotInheritable Class Holder083
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHls
    End Function
End Class

Friend NotInheritable Class Holder084
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CDpForSurfacing
    End Function
End Class

Friend NotInheritable Class Holder095
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLbf
    End Function
    Friend Shared Function anai(o As Last) As Rhino.Geometry.Plane
        Return o.TlCSLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder099
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.ThymbolHoleCenter
    End Function
End Class

Friend NotInheritable Class Holder101
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLtOriginal
    End Function
End Class

Friend NotInheritable Class Holder102
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.HCQ
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Point3d
        Return o.HCQ
    End Function
End Class

Friend NotInheritable Class Holder104
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CASTCla
    End Function
End Class

Friend NotInheritable Class Holder106
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CASTCmp
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CASTCmp
    End Function
End Class

Friend NotInheritable Class Holder109
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Op
    End Function
End Class

Friend NotInheritable Class Holder123
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGdms
    End Function
End Class

Friend NotInheritable Class Holder125
    Friend Shared Function ancq(o As Last) As Rhino.Geometry.Curve
        Return o.CLTCmp
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLTCmp
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLTCmp
    End Function
End Class

Friend NotInheritable Class Holder126
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbm
    End Function
End Class

Friend NotInheritable Class Holder128
    Friend Shared Function ancw(o As Last) As Rhino.Geometry.Curve
        Return o.CHp
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHp
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CHp
    End Function
End Class

Friend NotInheritable Class Holder131
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CBGdmi
    End Function
End Class

Friend NotInheritable Class Holder148
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CDp
    End Function
End Class

Friend NotInheritable Class Holder149
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Waist2GirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder154
    Friend Shared Function anew(o As Last) As Rhino.Geometry.Curve
        Return o.CHl
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHl
    End Function
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CHl
    End Function
End Class

Friend NotInheritable Class Holder155
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.BallGirthLocalPlane
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.BallGirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder159
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.WaistGirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder161
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CDpExtension
    End Function
End Class

Friend NotInheritable Class Holder165
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CW2Gmdi
    End Function
End Class

Friend NotInheritable Class Holder167
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CDpExtended
    End Function
End Class

Friend NotInheritable Class Holder171
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHli
    End Function
End Class

Friend NotInheritable Class Holder175
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CW2Gmdss
    End Function
End Class

Friend NotInheritable Class Holder177
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CAm
    End Function
End Class

Friend NotInheritable Class Holder178
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.InstepGirthLocalPlane
    End Function
    Friend Shared Function GetTolerance(o As Last) As Double
        Return o.CLTWSquareToeLateralRad
    End Function
End Class

Friend NotInheritable Class Holder181
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CAStm
    End Function
End Class

Friend NotInheritable Class Holder185
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLb
    End Function
End Class

Friend NotInheritable Class Holder187
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CLt
    End Function
    Friend Shared Function anhk(o As Last) As Rhino.Geometry.Curve
        Return o.CLt
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLt
    End Function
End Class

Friend NotInheritable Class Holder188
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.CAStLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder196
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLtm
    End Function
End Class

Friend NotInheritable Class Holder197
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CDpB
    End Function
End Class

Friend NotInheritable Class Holder200
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.HeelGirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder202
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLtl
    End Function
End Class

Friend NotInheritable Class Holder204
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHb
    End Function
End Class

Friend NotInheritable Class Holder214
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLTCma
    End Function
End Class

Friend NotInheritable Class Holder216
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHm
    End Function
End Class

Friend NotInheritable Class Holder218
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLTClp
    End Function
End Class

Friend NotInheritable Class Holder222
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHmi
    End Function
End Class

Friend NotInheritable Class Holder243
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAmi
    End Function
End Class

Friend NotInheritable Class Holder245
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAms
    End Function
End Class

Friend NotInheritable Class Holder266
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CAl
    End Function
End Class

Friend NotInheritable Class Holder267
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CAli
    End Function
End Class

Friend NotInheritable Class Holder270
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Point3d
        Return o.Imxy
    End Function
End Class

Friend NotInheritable Class Holder273
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Point3d
        Return o.Ilxy
    End Function
End Class

Friend NotInheritable Class Holder292
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CAGAlt
    End Function
End Class

Friend NotInheritable Class Holder293
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CIG
    End Function
End Class

Friend NotInheritable Class Holder296
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGmdsi
    End Function
End Class

Friend NotInheritable Class Holder297
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGmdi
    End Function
End Class

Friend NotInheritable Class Holder301
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGp
    End Function
End Class

Friend NotInheritable Class Holder303
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGAlt
    End Function
End Class

Friend NotInheritable Class Holder307
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CIGmds
    End Function
End Class

Friend NotInheritable Class Holder319
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.MmCSLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder331
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAls
    End Function
End Class

Friend NotInheritable Class Holder332
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGAlt
    End Function
End Class

Friend NotInheritable Class Holder333
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBG
    End Function
End Class

Friend NotInheritable Class Holder334
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGpm
    End Function
End Class

Friend NotInheritable Class Holder338
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CBGpl
    End Function
End Class

Friend NotInheritable Class Holder341
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CASTCma
    End Function
End Class

Friend NotInheritable Class Holder347
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.MlCSLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder354
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGdli
    End Function
End Class

Friend NotInheritable Class Holder356
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGdls
    End Function
End Class

Friend NotInheritable Class Holder358
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CBGp
    End Function
End Class

Friend NotInheritable Class Holder367
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGlds
    End Function
End Class

Friend NotInheritable Class Holder370
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGAlt
    End Function
End Class

Friend NotInheritable Class Holder375
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGp
    End Function
End Class

Friend NotInheritable Class Holder379
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWG
    End Function
End Class

Friend NotInheritable Class Holder386
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGmdsi
    End Function
End Class

Friend NotInheritable Class Holder390
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGldss
    End Function
End Class

Friend NotInheritable Class Holder394
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGldsi
    End Function
End Class

Friend NotInheritable Class Holder398
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGldi
    End Function
End Class

Friend NotInheritable Class Holder405
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.HeelLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder411
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLHG
    End Function
End Class

Friend NotInheritable Class Holder413
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLHGAlt
    End Function
End Class

Friend NotInheritable Class Holder424
    Friend Shared Function Combine(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Rhino.Geometry.Vector3d
        Return a + b
    End Function
End Class

Friend NotInheritable Class Holder425
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Plane)
        o.Arch2GirthLocalPlane = value
    End Sub
End Class

Friend NotInheritable Class Holder426
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.ArchLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder431
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CSHG
    End Function
End Class

Friend NotInheritable Class Holder434
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CSHGAlt
    End Function
End Class

Friend NotInheritable Class Holder435
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CLTCla
    End Function
End Class

Friend NotInheritable Class Holder437
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CHms
    End Function
End Class

Friend NotInheritable Class Holder442
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Curve
        Return o.CAG
    End Function
End Class

Friend NotInheritable Class Holder459
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2Gldss
    End Function
End Class

Friend NotInheritable Class Holder461
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHG
    End Function
End Class

Friend NotInheritable Class Holder468
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHmA
    End Function
End Class

Friend NotInheritable Class Holder474
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHGmdi
    End Function
End Class

Friend NotInheritable Class Holder475
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHGmdss
    End Function
End Class

Friend NotInheritable Class Holder476
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHGmdsi
    End Function
End Class

Friend NotInheritable Class Holder477
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHGldss
    End Function
End Class

Friend NotInheritable Class Holder478
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CA1G
    End Function
End Class

Friend NotInheritable Class Holder481
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CASTClp
    End Function
End Class

Friend NotInheritable Class Holder482
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.Curve
        Return o.CHGp
    End Function
End Class

Friend NotInheritable Class Holder513
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.ThongGrooveCuttingBox
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.ThongGrooveCuttingBox
    End Function
End Class

Friend NotInheritable Class Holder518
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.ThongHoleCylinder
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.ThongHoleCylinder
    End Function
End Class

Friend NotInheritable Class Holder526
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BAW
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BAW
    End Function
End Class

Friend NotInheritable Class Holder538
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.ThymbolHeadForClearanceCheckBrep
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.ThymbolHeadForClearanceCheckBrep
    End Function
End Class

Friend NotInheritable Class Holder553
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLNoTopOrBottom
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLNoTopOrBottom
    End Function
End Class

Friend NotInheritable Class Holder561
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLS
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLS
    End Function
End Class

Friend NotInheritable Class Holder567
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BAT
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BAT
    End Function
End Class

Friend NotInheritable Class Holder568
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAlA
    End Function
End Class

Friend NotInheritable Class Holder569
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAmA
    End Function
End Class

Friend NotInheritable Class Holder570
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGmdi
    End Function
End Class

Friend NotInheritable Class Holder571
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGmdss
    End Function
End Class

Friend NotInheritable Class Holder572
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2G
    End Function
End Class

Friend NotInheritable Class Holder573
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2Gp
    End Function
End Class

Friend NotInheritable Class Holder311
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Arch1GirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder193
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Arch2GirthLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder453
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.TmCSLocalPlane
    End Function
End Class

Friend NotInheritable Class Holder485
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.TlCSLocalPlane
    End Function
End Class
