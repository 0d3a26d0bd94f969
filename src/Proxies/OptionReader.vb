''' <summary>
''' Exposes Boolean settings flags and Bottom curve angles through small static readers that share
''' no state. OptionReader1 to OptionReader5 each pair an IsSet over one DocumentSettings flag with
''' a Read of one Bottom angle, and the two members of a class touch unrelated properties.
''' OptionReader6 to OptionReader8 offer only Read, and OptionReader checks a Last's
''' IncludeThongSlot. Each numbered Read returns the same Bottom property that the same-numbered
''' OptionWriter writes, so a value read and written back lands where it came from.
''' </summary>
Friend NotInheritable Class OptionReader1
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.LengthAdapt
    End Function
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialQuadrantCurveStartAngle
    End Function
End Class
Friend NotInheritable Class OptionReader2
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BallGirthAdapt
    End Function
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialQuadrantCurveEndAngle
    End Function
End Class
Friend NotInheritable Class OptionReader3
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.InstepGirthAdapt
    End Function
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralQuadrantCurveStartAngle
    End Function
End Class
Friend NotInheritable Class OptionReader4
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BallWidthAuto
    End Function
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralQuadrantCurveEndAngle
    End Function
End Class
Friend NotInheritable Class OptionReader5
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.HeelHeightAuto
    End Function
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialMidwayCurveStartAngle
    End Function
End Class
''' <summary>
''' From here on the numbered classes carry only Read, so no settings flag sits beside these angles.
''' </summary>
Friend NotInheritable Class OptionReader6
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialMidwayCurveEndAngle
    End Function
End Class
Friend NotInheritable Class OptionReader7
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralMidwayCurveStartAngle
    End Function
End Class
Friend NotInheritable Class OptionReader8
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralMidwayCurveEndAngle
    End Function
End Class
''' <summary>
''' Unnumbered and unrelated to Bottom: it looks at a Last rather than at document settings.
''' </summary>
Friend NotInheritable Class OptionReader
    Friend Shared Function IsEnabled(l As Last) As Boolean
        Return l.IncludeThongSlot
    End Function
End Class
