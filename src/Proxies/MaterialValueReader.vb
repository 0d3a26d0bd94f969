' The stored thickness that each box of MaterialThicknesses shows: value reader NN reads what box reader NN's box saves.

Friend NotInheritable Class MaterialValueReader01
    ''' <summary>
    ''' Reads Thickness1 from the Bottom, the value paired with ThicknessBox1.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness1
    End Function
End Class

Friend NotInheritable Class MaterialValueReader02
    ''' <summary>
    ''' Reads Thickness3 from the Bottom. From here on, a reader's own number differs from the
    ''' Thickness number it reads.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness3
    End Function
End Class

Friend NotInheritable Class MaterialValueReader03
    ''' <summary>
    ''' Reads Thickness5 from the Bottom, the value paired with ThicknessBox5.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness5
    End Function
End Class

Friend NotInheritable Class MaterialValueReader05
    ''' <summary>
    ''' Reads Thickness9 from the Bottom, the value paired with ThicknessBox9 of box reader 05.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness9
    End Function
End Class

Friend NotInheritable Class MaterialValueReader06
    ''' <summary>
    ''' Reads Thickness11 from the Bottom, the value paired with ThicknessBox11.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness11
    End Function
End Class

Friend NotInheritable Class MaterialValueReader07
    ''' <summary>
    ''' Reads Thickness14 from the Bottom, the value paired with ThicknessBox14.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness14
    End Function
End Class

Friend NotInheritable Class MaterialValueReader08
    ''' <summary>
    ''' Reads Thickness17 from the Bottom, the value paired with ThicknessBox17.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness17
    End Function
End Class

Friend NotInheritable Class MaterialValueReader09
    ''' <summary>
    ''' Reads Thickness19 from the Bottom, the value paired with ThicknessBox19.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness19
    End Function
End Class

Friend NotInheritable Class MaterialValueReader10
    ''' <summary>
    ''' Reads Thickness20 from the Bottom, the value paired with ThicknessBox20.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness20
    End Function
End Class

Friend NotInheritable Class MaterialValueReader11
    ''' <summary>
    ''' Reads Thickness22 from the Bottom, the value paired with ThicknessBox22.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness22
    End Function
End Class

Friend NotInheritable Class MaterialValueReader12
    ''' <summary>
    ''' Reads Thickness24 from the Bottom, the value paired with ThicknessBox24.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness24
    End Function
End Class

Friend NotInheritable Class MaterialValueReader13
    ''' <summary>
    ''' Reads Thickness28 from the Bottom, the value paired with ThicknessBox28.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness28
    End Function
End Class

Friend NotInheritable Class MaterialValueReader14
    ''' <summary>
    ''' Reads Thickness30 from the Bottom, the value paired with ThicknessBox30.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness30
    End Function
End Class

Friend NotInheritable Class MaterialValueReader15
    ''' <summary>
    ''' Reads Thickness32 from the Bottom, the value paired with ThicknessBox32.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness32
    End Function
End Class

Friend NotInheritable Class MaterialValueReader16
    ''' <summary>
    ''' Reads Thickness35 from the Bottom, the value paired with ThicknessBox35.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness35
    End Function
End Class

Friend NotInheritable Class MaterialValueReader17
    ''' <summary>
    ''' Reads Thickness38 from the Bottom, the value paired with ThicknessBox38.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness38
    End Function
End Class

Friend NotInheritable Class MaterialValueReader18
    ''' <summary>
    ''' Reads Thickness40 from the Bottom. This is the last value reader here that takes a Bottom.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Bottom) As Double
        Return source.Thickness40
    End Function
End Class

Friend NotInheritable Class MaterialValueReader19
    ''' <summary>
    ''' Unlike the readers above, this one takes an Insert, so callers must pass the Insert object
    ''' to get Thickness43.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Insert) As Double
        Return source.Thickness43
    End Function
End Class

Friend NotInheritable Class MaterialValueReader20
    ''' <summary>
    ''' Takes a Last and returns its Thickness45, so the value readers here draw from three source
    ''' types: Bottom, Insert and Last.
    ''' </summary>
    Friend Shared Function Read(ByVal source As Last) As Double
        Return source.Thickness45
    End Function
End Class
