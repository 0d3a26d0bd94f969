''' <summary>
''' Reads the NURBS curve properties of a Bottom, one fixed property per numbered class. All eleven
''' classes share the same Read(b As Bottom) signature, so a caller picks a curve by picking a
''' class, and each one returns the property as it is, without building anything new.
''' </summary>
Friend NotInheritable Class BottomCurve01
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.BackProfile
    End Function
End Class
''' <summary>
''' Returns TopCurve1; BottomCurve03 reads the paired TopCurve2.
''' </summary>
Friend NotInheritable Class BottomCurve02
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.TopCurve1
    End Function
End Class
''' <summary>
''' Returns TopCurve2, the counterpart of BottomCurve02's TopCurve1.
''' </summary>
Friend NotInheritable Class BottomCurve03
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.TopCurve2
    End Function
End Class
''' <summary>
''' Returns PosteriorCurveInferior; BottomCurve07 reads PosteriorCurveSuperior.
''' </summary>
Friend NotInheritable Class BottomCurve04
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.PosteriorCurveInferior
    End Function
End Class
''' <summary>
''' Returns HeelFrontProfileInferior; BottomCurve06 reads the Superior profile.
''' </summary>
Friend NotInheritable Class BottomCurve05
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelFrontProfileInferior
    End Function
End Class
''' <summary>
''' Returns HeelFrontProfileSuperior, paired with BottomCurve05's Inferior profile.
''' </summary>
Friend NotInheritable Class BottomCurve06
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelFrontProfileSuperior
    End Function
End Class
''' <summary>
''' Returns PosteriorCurveSuperior, paired with BottomCurve04's Inferior curve.
''' </summary>
Friend NotInheritable Class BottomCurve07
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.PosteriorCurveSuperior
    End Function
End Class
''' <summary>
''' Returns CenterScalpMiddleP; BottomCurve09 reads CenterScalpMiddleA.
''' </summary>
Friend NotInheritable Class BottomCurve08
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CenterScalpMiddleP
    End Function
End Class
''' <summary>
''' Returns CenterScalpMiddleA, paired with BottomCurve08's CenterScalpMiddleP.
''' </summary>
Friend NotInheritable Class BottomCurve09
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CenterScalpMiddleA
    End Function
End Class
''' <summary>
''' Returns the ScalpEndEdge curve of the Bottom.
''' </summary>
Friend NotInheritable Class BottomCurve10
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.ScalpEndEdge
    End Function
End Class
''' <summary>
''' Returns TopAnteriorCurve, the last of the eleven readers.
''' </summary>
Friend NotInheritable Class BottomCurve11
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.TopAnteriorCurve
    End Function
End Class
