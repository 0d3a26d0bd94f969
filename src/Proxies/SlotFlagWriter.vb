''' <summary>
''' Each of its four methods assigns the given integer to the same WidthIndex field of a Last, so a
''' call to any one replaces whatever another stored.
''' </summary>
Friend NotInheritable Class SlotFlagWriter
    Friend Shared Sub SetCount(o As Last, value As Integer)
        o.WidthIndex = value
    End Sub
    Friend Shared Sub SetRightIndex(o As Last, value As Integer)
        o.WidthIndex = value
    End Sub
    Friend Shared Sub SetShownY(o As Last, value As Integer)
        o.WidthIndex = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Integer)
        o.WidthIndex = value
    End Sub
End Class
