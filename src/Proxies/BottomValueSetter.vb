''' <summary>
''' Each class writes one Bottom parameter through a static setter, so callers can keep a setter per
''' value. The unnumbered BottomValueSetter uses Apply and writes SupportPlateGap, as
''' BottomParamSetterA and BottomSetter01 do. The numbered classes use SetValue and cover heel
''' sizes, support border midpoint vectors, square-bottom corners and fillets, the scalp end point,
''' border control points and toe angles. Only a value that one of these writes is what the matching
''' reader, such as BottomMeasure09 or BottomValueReader01, gives back.
''' </summary>
Friend NotInheritable Class BottomValueSetter
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateGap = value
    End Sub
End Class
''' <summary>
''' Heel bottom length, read back by BottomMeasure18.
''' </summary>
Friend NotInheritable Class BottomValueSetter01
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.HeelBottomLength = value
    End Sub
End Class
''' <summary>
''' Heel bottom forward offset, read back by BottomMeasure09.
''' </summary>
Friend NotInheritable Class BottomValueSetter02
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.HeelBottomForwardOffset = value
    End Sub
End Class
''' <summary>
''' Heel bottom width; no reader for it appears here.
''' </summary>
Friend NotInheritable Class BottomValueSetter03
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.HeelBottomWidth = value
    End Sub
End Class
''' <summary>
''' X of the medial border vector to the midpoint; 05 sets its Y.
''' </summary>
Friend NotInheritable Class BottomValueSetter04
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialVectorToMidPointX = value
    End Sub
End Class
''' <summary>
''' Y of the medial border vector, the partner of 04.
''' </summary>
Friend NotInheritable Class BottomValueSetter05
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialVectorToMidPointY = value
    End Sub
End Class
''' <summary>
''' X of the lateral border vector to the midpoint; 07 sets its Y.
''' </summary>
Friend NotInheritable Class BottomValueSetter06
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralVectorToMidPointX = value
    End Sub
End Class
''' <summary>
''' Y of the lateral border vector, the partner of 06.
''' </summary>
Friend NotInheritable Class BottomValueSetter07
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralVectorToMidPointY = value
    End Sub
End Class
''' <summary>
''' X of the square bottom's medial corner; 09 sets its Y.
''' </summary>
Friend NotInheritable Class BottomValueSetter08
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomMedialCornerX = value
    End Sub
End Class
''' <summary>
''' Y of the medial corner, the partner of 08.
''' </summary>
Friend NotInheritable Class BottomValueSetter09
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomMedialCornerY = value
    End Sub
End Class
''' <summary>
''' X of the lateral corner; 11 sets its Y.
''' </summary>
Friend NotInheritable Class BottomValueSetter10
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomLateralCornerX = value
    End Sub
End Class
''' <summary>
''' Y of the lateral corner, the partner of 10.
''' </summary>
Friend NotInheritable Class BottomValueSetter11
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomLateralCornerY = value
    End Sub
End Class
''' <summary>
''' X of the scalp end point; BottomMeasure28 reads its Z.
''' </summary>
Friend NotInheritable Class BottomValueSetter12
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.ScalpEndPointFromBallX = value
    End Sub
End Class
''' <summary>
''' First of four posterior border control points, medial CPp.
''' </summary>
Friend NotInheritable Class BottomValueSetter13
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.PosteriorMedialBorderCPp = value
    End Sub
End Class
''' <summary>
''' Medial CPa, paired with 13.
''' </summary>
Friend NotInheritable Class BottomValueSetter14
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.PosteriorMedialBorderCPa = value
    End Sub
End Class
''' <summary>
''' Lateral CPp; 16 sets the matching CPa.
''' </summary>
Friend NotInheritable Class BottomValueSetter15
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.PosteriorLateralBorderCPp = value
    End Sub
End Class
''' <summary>
''' Lateral CPa, the last of the four posterior border points.
''' </summary>
Friend NotInheritable Class BottomValueSetter16
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.PosteriorLateralBorderCPa = value
    End Sub
End Class
''' <summary>
''' First of four support-border XY posterior control points, medial CPp.
''' </summary>
Friend NotInheritable Class BottomValueSetter17
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialPosteriorCPp = value
    End Sub
End Class
''' <summary>
''' Medial CPa, paired with 17.
''' </summary>
Friend NotInheritable Class BottomValueSetter18
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYMedialPosteriorCPa = value
    End Sub
End Class
''' <summary>
''' Lateral CPp; 20 sets the matching CPa.
''' </summary>
Friend NotInheritable Class BottomValueSetter19
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralPosteriorCPp = value
    End Sub
End Class
''' <summary>
''' Lateral CPa, the last of this group.
''' </summary>
Friend NotInheritable Class BottomValueSetter20
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportBottomBorderXYLateralPosteriorCPa = value
    End Sub
End Class
''' <summary>
''' Medial toe angle, read back by BottomValueReader01.
''' </summary>
Friend NotInheritable Class BottomValueSetter21
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportToeMedialAngle = value
    End Sub
End Class
''' <summary>
''' Anterior toe angle, read back by BottomValueReader02.
''' </summary>
Friend NotInheritable Class BottomValueSetter22
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportToeAnteriorAngle = value
    End Sub
End Class
''' <summary>
''' Lateral toe angle, read back by BottomValueReader03.
''' </summary>
Friend NotInheritable Class BottomValueSetter23
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SupportToeLateralAngle = value
    End Sub
End Class
''' <summary>
''' Fillet at the medial square-bottom corner placed by 08 and 09.
''' </summary>
Friend NotInheritable Class BottomValueSetter24
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomMedialCornerFillet = value
    End Sub
End Class
''' <summary>
''' Fillet at the lateral corner placed by 10 and 11.
''' </summary>
Friend NotInheritable Class BottomValueSetter25
    Friend Shared Sub SetValue(b As Bottom, value As Double)
        b.SquareBottomLateralCornerFillet = value
    End Sub
End Class
