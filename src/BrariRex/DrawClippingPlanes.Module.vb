' The licence check and its message as DrawClippingPlanes calls them (unqualified functions that no
' file declares; DESIGN.md "Members that exist nowhere").
Namespace BrariRex
    Friend Module DrawClippingPlanesLicence
        Friend Function f_PositivoEstaLivre(p As BrariRexPlugIn) As Boolean
            Return p.CheckLicense()
        End Function

        Friend Sub LicenceOutLocal(p As BrariRexPlugIn)
            p.Preview()
        End Sub
    End Module
End Namespace
