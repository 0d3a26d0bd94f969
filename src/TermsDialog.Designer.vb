Partial Public Class TermsDialog
    Inherits Form

    Private _termsText As RichTextBox
    Private _btnAccept As Button
    Private _btnDecline As Button
    Private _btnSave As Button
End Class
