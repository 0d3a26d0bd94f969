''' <summary>
''' Find returns the OptionsForm's GrdQuadrantDraw_cbox control; f must not be Nothing.
''' </summary>
Friend NotInheritable Class LastFlag10Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdQuadrantDraw_cbox
    End Function
End Class
