<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditDimensionForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DimensionTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'DimensionTextBox
        '
        Me.DimensionTextBox.Location = New System.Drawing.Point(19, 8)
        Me.DimensionTextBox.Name = "DimensionTextBox"
        Me.DimensionTextBox.Size = New System.Drawing.Size(337, 16)
        Me.DimensionTextBox.TabIndex = 0
        '
        'EditDimensionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 58)
        Me.Controls.Add(Me.DimensionTextBox)
        Me.Name = "EditDimensionForm"
        Me.Text = "EditDimensionForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DimensionTextBox As System.Windows.Forms.TextBox
End Class
