''' <summary>
''' Eighteen numbered sealed classes, each with one shared SetValue that assigns a Double to one
''' property of a Last. None holds state, validates or converts the value, so any range or unit rule
''' lies with the Last property itself. The numbers follow no call order: 01 to 04 come last in the
''' file. Fourteen of them write the same property as one of the lettered LastWriter classes, so
''' callers can use either class to the same effect.
''' </summary>
Friend NotInheritable Class LastValueWriter05
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.IntendedSockThickness = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterH.
''' </summary>
Friend NotInheritable Class LastValueWriter06
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterD.
''' </summary>
Friend NotInheritable Class LastValueWriter07
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSpace = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterJ.
''' </summary>
Friend NotInheritable Class LastValueWriter08
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSock = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterC.
''' </summary>
Friend NotInheritable Class LastValueWriter09
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSpace = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterR.
''' </summary>
Friend NotInheritable Class LastValueWriter10
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthSock = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterA.
''' </summary>
Friend NotInheritable Class LastValueWriter11
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthAnteriorSpace = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterM.
''' </summary>
Friend NotInheritable Class LastValueWriter12
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSock = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterE.
''' </summary>
Friend NotInheritable Class LastValueWriter13
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSpace = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterL.
''' </summary>
Friend NotInheritable Class LastValueWriter14
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthFeatherEdge = value
    End Sub
End Class
''' <summary>
''' No lettered LastWriter class writes AllowanceInstepGirthFillup.
''' </summary>
Friend NotInheritable Class LastValueWriter15
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthFillup = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterP.
''' </summary>
Friend NotInheritable Class LastValueWriter16
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSock = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterF.
''' </summary>
Friend NotInheritable Class LastValueWriter17
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSpace = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterO.
''' </summary>
Friend NotInheritable Class LastValueWriter18
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthFeatherEdge = value
    End Sub
End Class
''' <summary>
''' No lettered LastWriter class writes AllowanceBallLineAngle.
''' </summary>
Friend NotInheritable Class LastValueWriter01
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallLineAngle = value
    End Sub
End Class
''' <summary>
''' No lettered LastWriter class writes HeelAxisAngle.
''' </summary>
Friend NotInheritable Class LastValueWriter02
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelAxisAngle = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterX.
''' </summary>
Friend NotInheritable Class LastValueWriter03
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelSeatDrop = value
    End Sub
End Class
''' <summary>
''' Writes the same property as LastWriterW.
''' </summary>
Friend NotInheritable Class LastValueWriter04
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MedialArchLength = value
    End Sub
End Class
