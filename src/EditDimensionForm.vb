Public Class EditDimensionForm
    ' The plug-in's dimension editor reuses the one default instance.
    Public Shared ReadOnly Property GetInstance As EditDimensionForm
        Get
            Return My.Forms.EditDimensionForm
        End Get
    End Property

    ' The text box takes the first family of the loaded font list.
    Public Sub FontsLoadList(ByVal families As FontFamily())
        If families IsNot Nothing AndAlso families.Length > 0 Then DimensionTextBox.Font = New Font(families(0), DimensionTextBox.Font.Size)
    End Sub

    ' SỰ KIỆN KHI BẮT ĐẦU HIỂN THỊ DIALOG
    Private Sub EditDimensionForm_Load() Handles MyBase.Load
        DimensionTextBox.Select()
        DimensionTextBox.Focus()
        ' The caret goes to the end with nothing selected, so typing appends instead of replacing.
        DimensionTextBox.SelectionStart = DimensionTextBox.TextLength
        DimensionTextBox.SelectionLength = 0
    End Sub

    Private Sub DimensionTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DimensionTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim mycode As String = DimensionTextBox.Text
            ' Substring from Length - 3 throws below three characters, so shorter text is stored as
            ' typed.
            If Len(mycode) >= 3 Then
                Dim suffix As String = mycode.Substring(mycode.Length - 3, 3)
                Dim isEx As Boolean = (suffix = "exp") Or (suffix = "Exp")
                If isEx Then
                    mycode = mycode.Substring(0, mycode.Length - 3)
                End If
            End If
            My.Settings.DimensionValue = mycode
            Me.Close()

        ElseIf e.KeyCode = Keys.Escape Then  ' nhan escape
            ' Escape never stores the typed text.
            Dim oldValue As String = My.Settings.DimensionValue
            ' Len returns 0 for Nothing, so an unset setting skips Substring and is written back
            ' unchanged.
            If Len(oldValue) >= 3 Then
                Dim oldSuffix As String = oldValue.Substring(oldValue.Length - 3, 3)
                Dim oldIsEx As Boolean = (oldSuffix = "exp") Or (oldSuffix = "Exp")
                If oldIsEx Then
                    oldValue = oldValue.Substring(0, oldValue.Length - 3)
                End If
            End If
            My.Settings.DimensionValue = oldValue
            Me.Close()
        End If
    End Sub

    Private Sub DimensionTextBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DimensionTextBox.TextChanged
    End Sub

End Class
