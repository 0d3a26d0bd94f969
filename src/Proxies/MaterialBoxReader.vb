' The boxes of MaterialThicknesses in the order the designer creates them: reader NN gives the NN-th box.

Friend NotInheritable Class MaterialBoxReader01
    ''' <summary>
    ''' Returns ThicknessBox1. Box numbers here match the Thickness numbers that MaterialValueReader
    ''' reads, so this box pairs with Thickness1.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox1
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader02
    ''' <summary>
    ''' Returns ThicknessBox3. Box numbers skip, so a reader's own number and its box number differ
    ''' from here on.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox3
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader03
    ''' <summary>
    ''' Returns ThicknessBox5, which pairs with Thickness5 read by MaterialValueReader03.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox5
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader04
    ''' <summary>
    ''' Returns ThicknessBox7, the fourth box in this sequence.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox7
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader05
    ''' <summary>
    ''' Returns ThicknessBox9, which pairs with Thickness9 read by MaterialValueReader05.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox9
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader06
    ''' <summary>
    ''' Returns ThicknessBox11, which pairs with Thickness11 read by MaterialValueReader06.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox11
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader07
    ''' <summary>
    ''' Returns ThicknessBox14. The step between box numbers widens to three here.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox14
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader08
    ''' <summary>
    ''' Returns ThicknessBox17, which pairs with Thickness17 read by MaterialValueReader08.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox17
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader09
    ''' <summary>
    ''' Returns ThicknessBox19, which pairs with Thickness19 read by MaterialValueReader09.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox19
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader10
    ''' <summary>
    ''' Returns ThicknessBox20, the one box that directly follows its predecessor's number.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox20
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader11
    ''' <summary>
    ''' Returns ThicknessBox22, which pairs with Thickness22 read by MaterialValueReader11.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox22
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader12
    ''' <summary>
    ''' Returns ThicknessBox24, which pairs with Thickness24 read by MaterialValueReader12.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox24
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader13
    ''' <summary>
    ''' Returns ThicknessBox28, which pairs with Thickness28 read by MaterialValueReader13.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox28
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader14
    ''' <summary>
    ''' Returns ThicknessBox30, which pairs with Thickness30 read by MaterialValueReader14.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox30
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader15
    ''' <summary>
    ''' Returns ThicknessBox32, which pairs with Thickness32 read by MaterialValueReader15.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox32
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader16
    ''' <summary>
    ''' Returns ThicknessBox35, which pairs with Thickness35 read by MaterialValueReader16.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox35
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader17
    ''' <summary>
    ''' Returns ThicknessBox38, which pairs with Thickness38 read by MaterialValueReader17.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox38
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader18
    ''' <summary>
    ''' Returns ThicknessBox40, the last box whose value comes from a Bottom.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox40
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader19
    ''' <summary>
    ''' Returns ThicknessBox43, whose Thickness43 value is read from an Insert, not a Bottom.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox43
    End Function
End Class

Friend NotInheritable Class MaterialBoxReader20
    ''' <summary>
    ''' Returns ThicknessBox45, whose Thickness45 value is read from a Last.
    ''' </summary>
    Friend Shared Function Read(ByVal dialog As MaterialThicknesses) As TextBox
        Return dialog.ThicknessBox45
    End Function
End Class
