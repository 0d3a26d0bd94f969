<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FolderWatcher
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
        Me.ActionButton = New System.Windows.Forms.Button()
        Me.EventList = New System.Windows.Forms.ListBox()
        Me.Watcher = New System.IO.FileSystemWatcher()
        CType(Me.Watcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActionButton
        '
        Me.ActionButton.Location = New System.Drawing.Point(12, 12)
        Me.ActionButton.Name = "ActionButton"
        Me.ActionButton.Size = New System.Drawing.Size(75, 23)
        Me.ActionButton.TabIndex = 0
        Me.ActionButton.Text = "ActionButton"
        Me.ActionButton.UseVisualStyleBackColor = True
        '
        'EventList
        '
        Me.EventList.FormattingEnabled = True
        Me.EventList.Location = New System.Drawing.Point(12, 41)
        Me.EventList.Name = "EventList"
        Me.EventList.Size = New System.Drawing.Size(360, 199)
        Me.EventList.TabIndex = 1
        '
        'Watcher
        '
        Me.Watcher.EnableRaisingEvents = True
        Me.Watcher.SynchronizingObject = Me
        '
        'FolderWatcher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 252)
        Me.Controls.Add(Me.EventList)
        Me.Controls.Add(Me.ActionButton)
        Me.Name = "FolderWatcher"
        Me.Text = "FolderWatcher"
        CType(Me.Watcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents EventList As System.Windows.Forms.ListBox
    Friend WithEvents Watcher As System.IO.FileSystemWatcher
End Class
