''' <summary>
''' Gives each Foot point member a read class and a write class: StoredPoint01 to 53 return one
''' Point3d member, and StoredPoint105 to 158 assign one. A getter and setter for the same member
''' differ by 104 in their suffix, so StoredPoint11 reads HeelPosterior and StoredPoint115 writes
''' it. Many members come in pairs whose second name ends in Original; every class touches exactly
''' one member, so updating a point leaves its Original partner unchanged unless that is written
''' too. Point3d is a structure, so values move in and out by copy.
''' </summary>
Friend NotInheritable Class StoredPoint01
    ''' <summary>
    ''' The returned Point3d is a copy; changing its X, for example, leaves the Foot as it was until
    ''' StoredPoint105 writes it back.
    ''' </summary>
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.Mcxy
    End Function
End Class
''' <summary>
''' McxyOriginal is read apart from Mcxy; after StoredPoint105 sets Mcxy, this getter still returns
''' whatever StoredPoint106 last stored.
''' </summary>
Friend NotInheritable Class StoredPoint02
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.McxyOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint03
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.Mc
    End Function
End Class
Friend NotInheritable Class StoredPoint04
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.McOriginal
    End Function
End Class
''' <summary>
''' MPJ5Sxy and MPJ1Sxy (05, 07) each have an Original partner read by the next class, 06 and 08.
''' </summary>
Friend NotInheritable Class StoredPoint05
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ5Sxy
    End Function
End Class
Friend NotInheritable Class StoredPoint06
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ5SxyOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint07
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ1Sxy
    End Function
End Class
Friend NotInheritable Class StoredPoint08
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ1SxyOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint09
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MaleolusMedialZY
    End Function
End Class
Friend NotInheritable Class StoredPoint10
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MaleolusMedialZYOriginal
    End Function
End Class
''' <summary>
''' HeelPosterior, HeelPosteriorxy and their Original forms (11 to 14) are four separate members;
''' reading one tells nothing about the others.
''' </summary>
Friend NotInheritable Class StoredPoint11
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosterior
    End Function
End Class
Friend NotInheritable Class StoredPoint12
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint13
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorxy
    End Function
End Class
Friend NotInheritable Class StoredPoint14
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorxyOriginal
    End Function
End Class
''' <summary>
''' ToeAnterior (15 to 18) repeats the same four-member pattern as HeelPosterior: plain, Original,
''' xy and xyOriginal.
''' </summary>
Friend NotInheritable Class StoredPoint15
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ToeAnterior
    End Function
End Class
Friend NotInheritable Class StoredPoint16
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ToeAnteriorOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint17
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ToeAnteriorxy
    End Function
End Class
Friend NotInheritable Class StoredPoint18
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ToeAnteriorxyOriginal
    End Function
End Class
''' <summary>
''' From 19 to 44 each member is read without an Original-named partner; setters 123 to 148 write
''' the same members in the same order.
''' </summary>
Friend NotInheritable Class StoredPoint19
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ1MedialXY
    End Function
End Class
Friend NotInheritable Class StoredPoint20
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ5LateralXY
    End Function
End Class
''' <summary>
''' MPJ1PosteriorMedialXY and MPJ5PosteriorLateralXY pair medial with MPJ1 and lateral with MPJ5, as
''' 19 and 20 do.
''' </summary>
Friend NotInheritable Class StoredPoint21
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ1PosteriorMedialXY
    End Function
End Class
Friend NotInheritable Class StoredPoint22
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ5PosteriorLateralXY
    End Function
End Class
''' <summary>
''' Visual Basic ignores case in names, so the mixed xy and XY endings here reach the members as
''' declared whatever case a caller types.
''' </summary>
Friend NotInheritable Class StoredPoint23
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelLateralxy
    End Function
End Class
Friend NotInheritable Class StoredPoint24
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelLateralXYOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint25
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelMedialxy
    End Function
End Class
Friend NotInheritable Class StoredPoint26
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelMedialXYOriginal
    End Function
End Class
''' <summary>
''' HeelPosteriorLateralXY and HeelPosteriorMedialXY (27, 28) are members apart from HeelLateralxy
''' and HeelMedialxy read by 23 and 25.
''' </summary>
Friend NotInheritable Class StoredPoint27
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorLateralXY
    End Function
End Class
Friend NotInheritable Class StoredPoint28
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorMedialXY
    End Function
End Class
''' <summary>
''' 29 to 34 read arch points from posterior to anterior, lateral before medial in each pair.
''' </summary>
Friend NotInheritable Class StoredPoint29
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.PosteriorArchLateralXY
    End Function
End Class
Friend NotInheritable Class StoredPoint30
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.PosteriorArchMedialXY
    End Function
End Class
Friend NotInheritable Class StoredPoint31
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ArchLateralXY
    End Function
End Class
Friend NotInheritable Class StoredPoint32
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ArchMedialXY
    End Function
End Class
Friend NotInheritable Class StoredPoint33
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.AnteriorArchLateralXY
    End Function
End Class
Friend NotInheritable Class StoredPoint34
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.AnteriorArchMedialXY
    End Function
End Class
''' <summary>
''' FirstToeMedialXY and FifthToeLateralXY are read by 35 and 36; their setters are StoredPoint139
''' and 140.
''' </summary>
Friend NotInheritable Class StoredPoint35
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.FirstToeMedialXY
    End Function
End Class
Friend NotInheritable Class StoredPoint36
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.FifthToeLateralXY
    End Function
End Class
''' <summary>
''' 37 to 40 read the Inferior points in this order: MPJ1, MPJ5, heel and first toe.
''' </summary>
Friend NotInheritable Class StoredPoint37
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ1InferiorXY
    End Function
End Class
Friend NotInheritable Class StoredPoint38
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MPJ5InferiorXY
    End Function
End Class
Friend NotInheritable Class StoredPoint39
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelInferiorXY
    End Function
End Class
Friend NotInheritable Class StoredPoint40
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.FirstToeInferiorXY
    End Function
End Class
''' <summary>
''' MaxAnteriorXY, FirstToeAnteriorXY and SecondToeAnteriorXY (41 to 43) are three separate members;
''' none is computed from the others here.
''' </summary>
Friend NotInheritable Class StoredPoint41
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.MaxAnteriorXY
    End Function
End Class
Friend NotInheritable Class StoredPoint42
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.FirstToeAnteriorXY
    End Function
End Class
Friend NotInheritable Class StoredPoint43
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.SecondToeAnteriorXY
    End Function
End Class
''' <summary>
''' ToeSpringContactXY is a Point3d on Foot; the ToeSpring Double read by Spare2ValueReader belongs
''' to Last, a different object.
''' </summary>
Friend NotInheritable Class StoredPoint44
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.ToeSpringContactXY
    End Function
End Class
''' <summary>
''' SecondToeBase (45 to 48) follows the four-member pattern: plain, Original, xy, xyOriginal.
''' </summary>
Friend NotInheritable Class StoredPoint45
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.SecondToeBase
    End Function
End Class
Friend NotInheritable Class StoredPoint46
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.SecondToeBaseOriginal
    End Function
End Class
Friend NotInheritable Class StoredPoint47
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.SecondToeBasexy
    End Function
End Class
Friend NotInheritable Class StoredPoint48
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.SecondToeBasexyOriginal
    End Function
End Class
''' <summary>
''' BallLinePoint and its Original partner are read by 49 and 50 and written by 153 and 154.
''' </summary>
Friend NotInheritable Class StoredPoint49
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.BallLinePoint
    End Function
End Class
Friend NotInheritable Class StoredPoint50
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.BallLinePointOriginal
    End Function
End Class
''' <summary>
''' HeelPosteriorContactXY differs from HeelPosteriorxy read by StoredPoint13; each has its own
''' setter, 155 and 117.
''' </summary>
Friend NotInheritable Class StoredPoint51
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.HeelPosteriorContactXY
    End Function
End Class
Friend NotInheritable Class StoredPoint52
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.TrochleaLateralAnterior
    End Function
End Class
''' <summary>
''' Cun1xz is read here and written by StoredPoint157; StoredPoint158 writes Cun1xzOriginal.
''' </summary>
Friend NotInheritable Class StoredPoint53
    Friend Shared Function GetValue(o As Foot) As Rhino.Geometry.Point3d
        Return o.Cun1xz
    End Function
End Class
''' <summary>
''' Setters start here; subtract 104 from a setter's suffix to find the getter of the same member,
''' for example 105 minus 104 gives 1 for Mcxy.
''' </summary>
Friend NotInheritable Class StoredPoint105
    ''' <summary>
    ''' Set is a Visual Basic keyword, hence the brackets; the point is copied into the member, so
    ''' the caller's variable stays independent.
    ''' </summary>
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        ' A Nothing Foot throws NullReferenceException here; passing Nothing as value gives the
        ' default Point3d with all coordinates zero, which is stored like any other point.
        o.Mcxy = value
    End Sub
End Class
''' <summary>
''' Writing McxyOriginal does not change Mcxy; the two are set by 106 and 105 separately.
''' </summary>
Friend NotInheritable Class StoredPoint106
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.McxyOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint107
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.Mc = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint108
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.McOriginal = value
    End Sub
End Class
''' <summary>
''' 105 to 114 follow the getter order exactly: each current member comes right before its Original
''' partner.
''' </summary>
Friend NotInheritable Class StoredPoint109
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ5Sxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint110
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ5SxyOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint111
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ1Sxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint112
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ1SxyOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint113
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MaleolusMedialZY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint114
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MaleolusMedialZYOriginal = value
    End Sub
End Class
''' <summary>
''' HeelPosterior setters 115 to 118 match getters 11 to 14; setting HeelPosterior leaves
''' HeelPosteriorxy as it was, so each must be written when both should change.
''' </summary>
Friend NotInheritable Class StoredPoint115
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosterior = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint116
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint117
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint118
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorxyOriginal = value
    End Sub
End Class
''' <summary>
''' ToeAnterior setters 119 to 122 match getters 15 to 18 in the same order.
''' </summary>
Friend NotInheritable Class StoredPoint119
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ToeAnterior = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint120
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ToeAnteriorOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint121
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ToeAnteriorxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint122
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ToeAnteriorxyOriginal = value
    End Sub
End Class
''' <summary>
''' 123 to 148 write members that have no Original-named partner, in the order getters 19 to 44 read
''' them.
''' </summary>
Friend NotInheritable Class StoredPoint123
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ1MedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint124
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ5LateralXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint125
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ1PosteriorMedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint126
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ5PosteriorLateralXY = value
    End Sub
End Class
''' <summary>
''' Setting HeelLateralxy does not touch HeelLateralXYOriginal, written by StoredPoint128.
''' </summary>
Friend NotInheritable Class StoredPoint127
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelLateralxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint128
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelLateralXYOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint129
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelMedialxy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint130
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelMedialXYOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint131
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorLateralXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint132
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorMedialXY = value
    End Sub
End Class
''' <summary>
''' Arch setters 133 to 138 mirror getters 29 to 34, lateral before medial.
''' </summary>
Friend NotInheritable Class StoredPoint133
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.PosteriorArchLateralXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint134
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.PosteriorArchMedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint135
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ArchLateralXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint136
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ArchMedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint137
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.AnteriorArchLateralXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint138
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.AnteriorArchMedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint139
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.FirstToeMedialXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint140
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.FifthToeLateralXY = value
    End Sub
End Class
''' <summary>
''' Inferior setters 141 to 144 match getters 37 to 40.
''' </summary>
Friend NotInheritable Class StoredPoint141
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ1InferiorXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint142
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MPJ5InferiorXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint143
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelInferiorXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint144
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.FirstToeInferiorXY = value
    End Sub
End Class
''' <summary>
''' MaxAnteriorXY is written as given; nothing here compares it with FirstToeAnteriorXY or
''' SecondToeAnteriorXY.
''' </summary>
Friend NotInheritable Class StoredPoint145
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.MaxAnteriorXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint146
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.FirstToeAnteriorXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint147
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.SecondToeAnteriorXY = value
    End Sub
End Class
''' <summary>
''' ToeSpringContactXY is set directly; no ToeSpring value on Last is updated with it.
''' </summary>
Friend NotInheritable Class StoredPoint148
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.ToeSpringContactXY = value
    End Sub
End Class
''' <summary>
''' SecondToeBase setters 149 to 152 mirror getters 45 to 48.
''' </summary>
Friend NotInheritable Class StoredPoint149
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.SecondToeBase = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint150
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.SecondToeBaseOriginal = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint151
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.SecondToeBasexy = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint152
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.SecondToeBasexyOriginal = value
    End Sub
End Class
''' <summary>
''' BallLinePoint and BallLinePointOriginal are set by 153 and 154 independently.
''' </summary>
Friend NotInheritable Class StoredPoint153
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.BallLinePoint = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint154
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.BallLinePointOriginal = value
    End Sub
End Class
''' <summary>
''' HeelPosteriorContactXY and TrochleaLateralAnterior are written by 155 and 156, matching getters
''' 51 and 52.
''' </summary>
Friend NotInheritable Class StoredPoint155
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.HeelPosteriorContactXY = value
    End Sub
End Class
Friend NotInheritable Class StoredPoint156
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.TrochleaLateralAnterior = value
    End Sub
End Class
''' <summary>
''' Pairs with getter StoredPoint53, since 53 plus 104 gives 157.
''' </summary>
Friend NotInheritable Class StoredPoint157
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.Cun1xz = value
    End Sub
End Class
''' <summary>
''' Writes Cun1xzOriginal, the Original partner of the member set by 157; its suffix follows on from
''' 157 rather than from a getter number.
''' </summary>
Friend NotInheritable Class StoredPoint158
    Friend Shared Sub [Set](o As Foot, value As Rhino.Geometry.Point3d)
        o.Cun1xzOriginal = value
    End Sub
End Class
