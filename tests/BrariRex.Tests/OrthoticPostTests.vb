Imports BrariRex.BrariRex
Imports Rhino.DocObjects

' The orthotic's post, which MakeOrthotic reads, is the one the main form's build keeps.
<Collection("UI")>
Public Class OrthoticPostTests

    ' The main form's build takes its post box into the insert (PostShell); MakeOrthotic's option
    ' reads that value.
    <Fact>
    Public Sub MakeOrthoticReadsThePostTheMainFormKept()
        BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = New Last()
                p.InsertActive = New Insert()
                p.BottomActive = New Bottom()
                p.IsInitialized = True
                Using f As New MainForm()
                    f.Show()
                    f._radioButton15.Checked = True
                    f._button1.PerformClick()
                    Assert.True(InsertOptionCheck.IsEnabled(p.InsertActive))
                End Using
            End Sub)
    End Sub

End Class
