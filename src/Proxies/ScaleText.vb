''' <summary>
''' Four lookups into an OptionsForm, each returning one text box; ScaleText1 to ScaleText4 map to
''' the third through sixth boxes in order.
''' </summary>
Friend NotInheritable Class ScaleText1
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.ThirdTextBox
    End Function
End Class
Friend NotInheritable Class ScaleText2
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.FourthTextBox
    End Function
End Class
Friend NotInheritable Class ScaleText3
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.FifthTextBox
    End Function
End Class
Friend NotInheritable Class ScaleText4
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.SixthTextBox
    End Function
End Class
