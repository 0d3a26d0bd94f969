''' <summary>
''' Find returns GrdQuadrant_cbox, a different control from Flag10's GrdQuadrantDraw_cbox.
''' </summary>
Friend NotInheritable Class LastFlag2Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdQuadrant_cbox
    End Function
End Class
