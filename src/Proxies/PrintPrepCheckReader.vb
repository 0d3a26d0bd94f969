''' <summary>
''' Returns one CheckBox from an existing PrintPrepForm, through six sealed classes that each have a
''' Shared Read. Readers 01 to 06 follow the checkbox suffixes in rising order: 62, 86, 89, 145, 162
''' and 177. No form is created or shown here; the caller supplies it, for example one from
''' PrintPrepFormFactory.Create.
''' </summary>
Friend NotInheritable Class PrintPrepCheckReader01
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox62
    End Function
End Class
Friend NotInheritable Class PrintPrepCheckReader02
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox86
    End Function
End Class
Friend NotInheritable Class PrintPrepCheckReader03
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox89
    End Function
End Class
Friend NotInheritable Class PrintPrepCheckReader04
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox145
    End Function
End Class
Friend NotInheritable Class PrintPrepCheckReader05
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox162
    End Function
End Class
Friend NotInheritable Class PrintPrepCheckReader06
    Friend Shared Function Read(ByVal f As PrintPrepForm) As CheckBox
        Return f.PrintPrepCheckBox177
    End Function
End Class
