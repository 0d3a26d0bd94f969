''' <summary>
''' Eighty accessors each hand back one control of a PrintPrepForm, reading the form member on every
''' call with no caching. FormField01 to 64 and 68 to 77 return TextBox controls, 65 to 67 return
''' RadioButton controls, and 78 to 80 return Button controls. The FormField number does not follow
''' the control number: FormField01 returns PrintPrepTextBox311 while FormField03 returns
''' PrintPrepTextBox73. Passing Nothing for f raises a NullReferenceException, because the member is
''' read without a check.
''' </summary>
Friend NotInheritable Class FormField01
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox311
    End Function
End Class
''' <summary>
''' PrintPrepTextBox411 is a different control from FormField01's PrintPrepTextBox311 despite the
''' similar name.
''' </summary>
Friend NotInheritable Class FormField02
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox411
    End Function
End Class
''' <summary>
''' Starts a run, FormField03 to 06, whose controls step by ten: 73, 83, 93, 103.
''' </summary>
Friend NotInheritable Class FormField03
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox73
    End Function
End Class
''' <summary>
''' PrintPrepTextBox83 differs from FormField35's PrintPrepTextBox832; the names share a prefix
''' only.
''' </summary>
Friend NotInheritable Class FormField04
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox83
    End Function
End Class
Friend NotInheritable Class FormField05
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox93
    End Function
End Class
''' <summary>
''' PrintPrepTextBox103 differs from FormField43's PrintPrepTextBox1032.
''' </summary>
Friend NotInheritable Class FormField06
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox103
    End Function
End Class
''' <summary>
''' Starts a run, FormField07 to 10, stepping by ten through 192, 202, 212 and 222.
''' </summary>
Friend NotInheritable Class FormField07
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox192
    End Function
End Class
Friend NotInheritable Class FormField08
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox202
    End Function
End Class
''' <summary>
''' PrintPrepTextBox212 differs from FormField76's PrintPrepTextBox211.
''' </summary>
Friend NotInheritable Class FormField09
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox212
    End Function
End Class
''' <summary>
''' PrintPrepTextBox222 differs from FormField77's PrintPrepTextBox221 and FormField53's
''' PrintPrepTextBox1222.
''' </summary>
Friend NotInheritable Class FormField10
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox222
    End Function
End Class
''' <summary>
''' FormField11 and FormField12 cover the controls numbered 252 and 262.
''' </summary>
Friend NotInheritable Class FormField11
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox252
    End Function
End Class
Friend NotInheritable Class FormField12
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox262
    End Function
End Class
''' <summary>
''' Starts a run, FormField13 to 16, stepping by ten through 302, 312, 322 and 332.
''' </summary>
Friend NotInheritable Class FormField13
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox302
    End Function
End Class
''' <summary>
''' PrintPrepTextBox312 differs from FormField01's PrintPrepTextBox311.
''' </summary>
Friend NotInheritable Class FormField14
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox312
    End Function
End Class
Friend NotInheritable Class FormField15
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox322
    End Function
End Class
Friend NotInheritable Class FormField16
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox332
    End Function
End Class
''' <summary>
''' FormField17 to 20 take 382, 402, 422 and 442, steps of twenty after the first.
''' </summary>
Friend NotInheritable Class FormField17
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox382
    End Function
End Class
Friend NotInheritable Class FormField18
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox402
    End Function
End Class
Friend NotInheritable Class FormField19
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox422
    End Function
End Class
Friend NotInheritable Class FormField20
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox442
    End Function
End Class
''' <summary>
''' Starts a run, FormField21 to 24, stepping by ten through 492, 502, 512 and 522.
''' </summary>
Friend NotInheritable Class FormField21
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox492
    End Function
End Class
Friend NotInheritable Class FormField22
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox502
    End Function
End Class
Friend NotInheritable Class FormField23
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox512
    End Function
End Class
Friend NotInheritable Class FormField24
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox522
    End Function
End Class
''' <summary>
''' Starts a run, FormField25 to 28, of the consecutive controls 57 to 60.
''' </summary>
Friend NotInheritable Class FormField25
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox57
    End Function
End Class
Friend NotInheritable Class FormField26
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox58
    End Function
End Class
Friend NotInheritable Class FormField27
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox59
    End Function
End Class
Friend NotInheritable Class FormField28
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox60
    End Function
End Class
''' <summary>
''' FormField29 and FormField30 take PrintPrepTextBox64 and PrintPrepTextBox66.
''' </summary>
Friend NotInheritable Class FormField29
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox64
    End Function
End Class
Friend NotInheritable Class FormField30
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox66
    End Function
End Class
''' <summary>
''' PrintPrepTextBox722 and FormField32's PrintPrepTextBox732 are distinct from FormField03's
''' PrintPrepTextBox73.
''' </summary>
Friend NotInheritable Class FormField31
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox722
    End Function
End Class
Friend NotInheritable Class FormField32
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox732
    End Function
End Class
''' <summary>
''' FormField33 and FormField34 take the consecutive controls 79 and 80.
''' </summary>
Friend NotInheritable Class FormField33
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox79
    End Function
End Class
Friend NotInheritable Class FormField34
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox80
    End Function
End Class
''' <summary>
''' PrintPrepTextBox832 differs from FormField04's PrintPrepTextBox83.
''' </summary>
Friend NotInheritable Class FormField35
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox832
    End Function
End Class
''' <summary>
''' From FormField36 to FormField64 most controls have two- or three-digit numbers; FormField43, 48,
''' 53 and 56 use four-digit ones ending in 2.
''' </summary>
Friend NotInheritable Class FormField36
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox85
    End Function
End Class
Friend NotInheritable Class FormField37
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox87
    End Function
End Class
Friend NotInheritable Class FormField38
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox90
    End Function
End Class
Friend NotInheritable Class FormField39
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox95
    End Function
End Class
Friend NotInheritable Class FormField40
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox96
    End Function
End Class
Friend NotInheritable Class FormField41
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox99
    End Function
End Class
Friend NotInheritable Class FormField42
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox101
    End Function
End Class
''' <summary>
''' PrintPrepTextBox1032 is not FormField06's PrintPrepTextBox103.
''' </summary>
Friend NotInheritable Class FormField43
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox1032
    End Function
End Class
Friend NotInheritable Class FormField44
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox104
    End Function
End Class
Friend NotInheritable Class FormField45
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox107
    End Function
End Class
Friend NotInheritable Class FormField46
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox108
    End Function
End Class
Friend NotInheritable Class FormField47
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox109
    End Function
End Class
''' <summary>
''' PrintPrepTextBox1102 sits between PrintPrepTextBox109 and PrintPrepTextBox115 in this sequence.
''' </summary>
Friend NotInheritable Class FormField48
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox1102
    End Function
End Class
Friend NotInheritable Class FormField49
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox115
    End Function
End Class
Friend NotInheritable Class FormField50
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox117
    End Function
End Class
Friend NotInheritable Class FormField51
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox118
    End Function
End Class
Friend NotInheritable Class FormField52
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox121
    End Function
End Class
''' <summary>
''' PrintPrepTextBox1222 is distinct from FormField10's PrintPrepTextBox222.
''' </summary>
Friend NotInheritable Class FormField53
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox1222
    End Function
End Class
Friend NotInheritable Class FormField54
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox123
    End Function
End Class
Friend NotInheritable Class FormField55
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox128
    End Function
End Class
''' <summary>
''' PrintPrepTextBox1322 is the last four-digit control in this class.
''' </summary>
Friend NotInheritable Class FormField56
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox1322
    End Function
End Class
Friend NotInheritable Class FormField57
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox134
    End Function
End Class
Friend NotInheritable Class FormField58
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox136
    End Function
End Class
Friend NotInheritable Class FormField59
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox139
    End Function
End Class
Friend NotInheritable Class FormField60
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox141
    End Function
End Class
Friend NotInheritable Class FormField61
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox149
    End Function
End Class
Friend NotInheritable Class FormField62
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox156
    End Function
End Class
Friend NotInheritable Class FormField63
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox157
    End Function
End Class
''' <summary>
''' Last TextBox before the three RadioButton accessors, FormField65 to 67.
''' </summary>
Friend NotInheritable Class FormField64
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox160
    End Function
End Class
''' <summary>
''' Returns a RadioButton, so the result cannot be used where a TextBox is expected.
''' </summary>
Friend NotInheritable Class FormField65
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As RadioButton
        Return f.PrintPrepRadioButton77
    End Function
End Class
''' <summary>
''' FormField66 and FormField67 take the consecutive radio buttons 130 and 131.
''' </summary>
Friend NotInheritable Class FormField66
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As RadioButton
        Return f.PrintPrepRadioButton130
    End Function
End Class
Friend NotInheritable Class FormField67
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As RadioButton
        Return f.PrintPrepRadioButton131
    End Function
End Class
''' <summary>
''' TextBox accessors resume here and run through FormField77.
''' </summary>
Friend NotInheritable Class FormField68
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox169
    End Function
End Class
Friend NotInheritable Class FormField69
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox171
    End Function
End Class
Friend NotInheritable Class FormField70
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox173
    End Function
End Class
Friend NotInheritable Class FormField71
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox185
    End Function
End Class
Friend NotInheritable Class FormField72
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox187
    End Function
End Class
Friend NotInheritable Class FormField73
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox189
    End Function
End Class
Friend NotInheritable Class FormField74
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox190
    End Function
End Class
Friend NotInheritable Class FormField75
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox195
    End Function
End Class
''' <summary>
''' PrintPrepTextBox211 differs from FormField09's PrintPrepTextBox212.
''' </summary>
Friend NotInheritable Class FormField76
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox211
    End Function
End Class
''' <summary>
''' PrintPrepTextBox221 differs from FormField10's PrintPrepTextBox222.
''' </summary>
Friend NotInheritable Class FormField77
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As TextBox
        Return f.PrintPrepTextBox221
    End Function
End Class
''' <summary>
''' First of three Button accessors, FormField78 to 80, which end this class.
''' </summary>
Friend NotInheritable Class FormField78
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As Button
        Return f.PrintPrepButton22
    End Function
End Class
Friend NotInheritable Class FormField79
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As Button
        Return f.PrintPrepButton70
    End Function
End Class
Friend NotInheritable Class FormField80
    Friend Shared Function GetField(ByVal f As PrintPrepForm) As Button
        Return f.PrintPrepButton127
    End Function
End Class
