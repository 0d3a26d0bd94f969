''' <summary>
''' Returns the GrdEllipseDraw_opt radio button held by the given options form.
''' </summary>
Friend NotInheritable Class UnitOptionD
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.GrdEllipseDraw_opt
    End Function
End Class
