''' <summary>
''' Returns the GrdRectangleDraw_opt radio button held by the given options form.
''' </summary>
Friend NotInheritable Class UnitOptionB
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.GrdRectangleDraw_opt
    End Function
End Class
