''' <summary>
''' Returns the GrdCircleDraw_opt radio button held by the given options form.
''' </summary>
Friend NotInheritable Class UnitOptionC
    Friend Shared Function Find(ByVal f As OptionsForm) As RadioButton
        Return f.GrdCircleDraw_opt
    End Function
End Class
