''' <summary>
''' LabelSource.GetSource returns the application's My.Computer object from the BrariRex root
''' namespace, the type that LabelNameReader.Read takes. LabelSource1 through LabelSource12 each
''' expose one Double property of a Last through a shared GetValue(o). Each returns the value as
''' stored, with no rounding or checks, and o must not be Nothing.
''' </summary>
Friend NotInheritable Class LabelSource
    Friend Shared Function GetSource() As Microsoft.VisualBasic.Devices.Computer
        Return Global.BrariRex.My.Computer
    End Function
End Class

''' <summary>
''' LabelSource1 alone reads a CA value, CAlaxyCpa; VB ignores case, so it binds however the
''' property is capitalised.
''' </summary>
Friend NotInheritable Class LabelSource1
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlaxyCpa
    End Function
End Class

''' <summary>
''' LabelSource10, 11 and 12 read the TmxyCorner values: X, its multiplier, then Y.
''' </summary>
Friend NotInheritable Class LabelSource10
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerX
    End Function
End Class

Friend NotInheritable Class LabelSource11
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerXMult
    End Function
End Class

Friend NotInheritable Class LabelSource12
    Friend Shared Function GetValue(o As Last) As Double
        Return o.TmxyCornerY
    End Function
End Class

''' <summary>
''' LabelSource2 to 9 read four CP pairs; each even number returns the member ending CPp and each
''' odd number the member ending CPa.
''' </summary>
Friend NotInheritable Class LabelSource2
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmxyCPp
    End Function
End Class

Friend NotInheritable Class LabelSource3
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmxyCPa
    End Function
End Class

Friend NotInheritable Class LabelSource4
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlxyCPp
    End Function
End Class

Friend NotInheritable Class LabelSource5
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlxyCPa
    End Function
End Class

Friend NotInheritable Class LabelSource6
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmaxyCPp
    End Function
End Class

Friend NotInheritable Class LabelSource7
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmaxyCPa
    End Function
End Class

Friend NotInheritable Class LabelSource8
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlaxyCPp
    End Function
End Class

Friend NotInheritable Class LabelSource9
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlaxyCPa
    End Function
End Class
