''' <summary>
''' Returns one TextBox from an existing PrintPrepForm through thirty-eight sealed classes,
''' PrintPrepInputReader01 to 38, each with a Shared Read. They only read, and no form is created or
''' shown here, so the form passed in must already exist. Reader numbers do not follow the text box
''' suffixes in numeric order: reader 01 reads 311, reader 02 reads 411 and reader 03 reads 73. Find
''' a field by its full name, not by position. The TextBox Text property gives the raw typed string,
''' and any number conversion is left to the caller.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader01
    ''' <summary>
    ''' Read is Shared, so callers write PrintPrepInputReader01.Read(form) without creating a
    ''' reader, and every class below follows the same pattern.
    ''' </summary>
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox311
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader02
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox411
    End Function
End Class
''' <summary>
''' From here the suffixes restart lower: readers 03 to 06 read 73, 83, 93 and 103, rising by ten.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader03
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox73
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader04
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox83
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader05
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox93
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader06
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox103
    End Function
End Class
''' <summary>
''' Readers 07 to 24 read three-digit suffixes that all end in 2, rising from 192 to 522.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader07
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox192
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader08
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox202
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader09
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox212
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader10
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox222
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader11
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox252
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader12
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox262
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader13
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox302
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader14
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox312
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader15
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox322
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader16
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox332
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader17
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox382
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader18
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox402
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader19
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox422
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader20
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox442
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader21
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox492
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader22
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox502
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader23
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox512
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader24
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox522
    End Function
End Class
''' <summary>
''' Readers 25 to 30 switch to two-digit suffixes: 57, 58, 59, 60, 64 and 66.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader25
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox57
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader26
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox58
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader27
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox59
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader28
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox60
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader29
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox64
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader30
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox66
    End Function
End Class
''' <summary>
''' Readers 31 and 32 read 722 and 732, and readers 33 and 34 then drop back to 79 and 80.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader31
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox722
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader32
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox732
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader33
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox79
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader34
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox80
    End Function
End Class
''' <summary>
''' Reader 35 reads 832, and readers 36 to 38 finish with 85, 87 and 90.
''' </summary>
Friend NotInheritable Class PrintPrepInputReader35
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox832
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader36
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox85
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader37
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox87
    End Function
End Class
Friend NotInheritable Class PrintPrepInputReader38
    Friend Shared Function Read(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox90
    End Function
End Class
