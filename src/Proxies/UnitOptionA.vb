''' <summary>
''' Returns the GrdLineDraw_opt radio button held by the given options form.
''' </summary>
Friend NotInheritable Class UnitOptionA
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.GrdLineDraw_opt
    End Function
End Class
