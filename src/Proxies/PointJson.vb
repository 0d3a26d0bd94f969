''' <summary>
''' Fifty-three one-line setters each copy a string into one named property of a Foot object, one
''' class per property, so a caller picks the target property by picking the class. Many points
''' appear as a plain property and a matching Original property, written by two different classes,
''' and xy-suffixed names are separate properties again. No class reads, parses or checks the value,
''' so whatever string is passed, including an empty one or Nothing, goes straight to the property
''' setter.
''' </summary>
Friend NotInheritable Class PointJson01
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.McxyString = value
    End Sub
End Class
''' <summary>
''' Pairs with PointJson01; writes only the Original form, leaving McxyString untouched.
''' </summary>
Friend NotInheritable Class PointJson02
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.McxyOriginalString = value
    End Sub
End Class
''' <summary>
''' Starts the McString pair; PointJson04 writes its Original form.
''' </summary>
Friend NotInheritable Class PointJson03
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.McString = value
    End Sub
End Class
''' <summary>
''' Original half of the McString pair begun by PointJson03.
''' </summary>
Friend NotInheritable Class PointJson04
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.McOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the MPJ5Sxy pair; PointJson06 holds the Original.
''' </summary>
Friend NotInheritable Class PointJson05
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ5SxyString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson05's MPJ5SxyString.
''' </summary>
Friend NotInheritable Class PointJson06
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ5SxyOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the MPJ1Sxy pair; PointJson08 writes the Original.
''' </summary>
Friend NotInheritable Class PointJson07
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ1SxyString = value
    End Sub
End Class
''' <summary>
''' Original counterpart to PointJson07.
''' </summary>
Friend NotInheritable Class PointJson08
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ1SxyOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the MaleolusMedialZY pair, spelled as the property is.
''' </summary>
Friend NotInheritable Class PointJson09
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MaleolusMedialZYString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson09.
''' </summary>
Friend NotInheritable Class PointJson10
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MaleolusMedialZYOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the HeelPosterior pair; the xy form is PointJson13.
''' </summary>
Friend NotInheritable Class PointJson11
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorString = value
    End Sub
End Class
''' <summary>
''' Original half of PointJson11's HeelPosterior pair.
''' </summary>
Friend NotInheritable Class PointJson12
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorOriginalString = value
    End Sub
End Class
''' <summary>
''' xy variant of HeelPosterior, a property distinct from the one PointJson11 writes.
''' </summary>
Friend NotInheritable Class PointJson13
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorxyString = value
    End Sub
End Class
''' <summary>
''' Original half of the HeelPosteriorxy pair from PointJson13.
''' </summary>
Friend NotInheritable Class PointJson14
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorxyOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the ToeAnterior pair; PointJson16 writes the Original.
''' </summary>
Friend NotInheritable Class PointJson15
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ToeAnteriorString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson15.
''' </summary>
Friend NotInheritable Class PointJson16
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ToeAnteriorOriginalString = value
    End Sub
End Class
''' <summary>
''' xy variant of ToeAnterior; PointJson18 holds its Original.
''' </summary>
Friend NotInheritable Class PointJson17
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ToeAnteriorxyString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson17's ToeAnteriorxyString.
''' </summary>
Friend NotInheritable Class PointJson18
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ToeAnteriorxyOriginalString = value
    End Sub
End Class
''' <summary>
''' First of PointJson19 to PointJson22, none of which has an Original partner in this set.
''' </summary>
Friend NotInheritable Class PointJson19
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ1MedialXYString = value
    End Sub
End Class
''' <summary>
''' Unpaired, like PointJson19.
''' </summary>
Friend NotInheritable Class PointJson20
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ5LateralXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson21
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ1PosteriorMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson22
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ5PosteriorLateralXYString = value
    End Sub
End Class
''' <summary>
''' Plain half of a pair whose Original, PointJson24, spells XY in capitals.
''' </summary>
Friend NotInheritable Class PointJson23
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelLateralxyString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson23, despite the change from xy to XY.
''' </summary>
Friend NotInheritable Class PointJson24
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelLateralXYOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of HeelMedialxy; the Original in PointJson26 uses XY.
''' </summary>
Friend NotInheritable Class PointJson25
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelMedialxyString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson25.
''' </summary>
Friend NotInheritable Class PointJson26
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelMedialXYOriginalString = value
    End Sub
End Class
''' <summary>
''' PointJson27 through PointJson44 each write one XY property with no Original partner.
''' </summary>
Friend NotInheritable Class PointJson27
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorLateralXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson28
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson29
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.PosteriorArchLateralXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson30
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.PosteriorArchMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson31
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ArchLateralXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson32
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ArchMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson33
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.AnteriorArchLateralXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson34
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.AnteriorArchMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson35
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FirstToeMedialXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson36
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FifthToeLateralXYString = value
    End Sub
End Class
''' <summary>
''' Unpaired; PointJson38 writes the matching MPJ5 inferior property.
''' </summary>
Friend NotInheritable Class PointJson37
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ1InferiorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson38
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MPJ5InferiorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson39
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelInferiorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson40
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FirstToeInferiorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson41
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.MaxAnteriorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson42
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FirstToeAnteriorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson43
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.SecondToeAnteriorXYString = value
    End Sub
End Class
Friend NotInheritable Class PointJson44
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.ToeSpringContactXYString = value
    End Sub
End Class
''' <summary>
''' Plain half of the SecondToeBase pair; PointJson46 writes the Original.
''' </summary>
Friend NotInheritable Class PointJson45
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.SecondToeBaseString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson45.
''' </summary>
Friend NotInheritable Class PointJson46
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.SecondToeBaseOriginalString = value
    End Sub
End Class
''' <summary>
''' xy variant of SecondToeBase; PointJson48 holds its Original.
''' </summary>
Friend NotInheritable Class PointJson47
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.SecondToeBasexyString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson47.
''' </summary>
Friend NotInheritable Class PointJson48
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.SecondToeBasexyOriginalString = value
    End Sub
End Class
''' <summary>
''' Plain half of the BallLinePoint pair; PointJson50 writes the Original.
''' </summary>
Friend NotInheritable Class PointJson49
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.BallLinePointString = value
    End Sub
End Class
''' <summary>
''' Original half for PointJson49.
''' </summary>
Friend NotInheritable Class PointJson50
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.BallLinePointOriginalString = value
    End Sub
End Class
''' <summary>
''' Unpaired; a different property from PointJson13's HeelPosteriorxyString.
''' </summary>
Friend NotInheritable Class PointJson51
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.HeelPosteriorContactXYString = value
    End Sub
End Class
''' <summary>
''' Unpaired, and its name carries no xy suffix.
''' </summary>
Friend NotInheritable Class PointJson52
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.TrochleaLateralAnteriorString = value
    End Sub
End Class
''' <summary>
''' Unpaired; the only setter here for an xz-suffixed property.
''' </summary>
Friend NotInheritable Class PointJson53
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.Cun1xzString = value
    End Sub
End Class
