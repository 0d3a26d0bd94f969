''' <summary>
''' Returns the GrdPolylineDraw_opt radio button from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentScaleOption
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.GrdPolylineDraw_opt
    End Function
End Class
