' The licence check and its message as Reestablish calls them (unqualified functions that no file
' declares; DESIGN.md "Members that exist nowhere").
Namespace BrariRex
    Friend Module ReestablishLicence
        Friend Function Valid(p As BrariRexPlugIn) As Boolean
            Return p.CheckLicense()
        End Function

        Friend Sub ShowLicenseDialog(p As BrariRexPlugIn)
            p.Preview()
        End Sub
    End Module
End Namespace
