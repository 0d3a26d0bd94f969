Imports BrariRex.BrariRex

' Tests begin behind the licence check. The licence stand-in always refuses, so a test of the
' work a command does starts from the state a passed check leaves (the plug-in's validated flag)
' and puts the refusal back afterwards. The program itself never sets the flag but through the
' check.
Friend Module BehindTheLicence
    Friend Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    Friend Sub Run(action As Action)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.IsLicenseValid = True
        Try
            action()
        Finally
            p.IsLicenseValid = False
        End Try
    End Sub
End Module
