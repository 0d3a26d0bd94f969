Partial Class BrariRexPanel
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents OpenMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenu As ContextMenuStrip
    Friend WithEvents SaveMenuItem As ToolStripMenuItem
    Friend WithEvents ExitMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenuItem As ToolStripMenuItem
    Friend WithEvents AboutMenuItem As ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As ToolStripMenuItem
    Friend WithEvents StartButton As Button
    Friend WithEvents StopButton As Button
    Friend WithEvents ResetButton As Button
    Friend WithEvents ApplyButton As Button
    Friend WithEvents CloseButton As Button
    Friend WithEvents StatusLabel As Label
    Friend WithEvents ZoomTrackBar As TrackBar
    Friend WithEvents BrightnessTrackBar As TrackBar
    Friend WithEvents ZoomLabel As Label
    Friend WithEvents ContrastTrackBar As TrackBar
    Friend WithEvents ContrastLabel As Label
    Friend WithEvents ThresholdTrackBar As TrackBar
    Friend WithEvents ThresholdLabel As Label
    Friend WithEvents OffsetTrackBar As TrackBar
    Friend WithEvents OffsetLabel As Label
    Friend WithEvents EnableCheckBox As CheckBox
    Friend WithEvents AutoScaleCheckBox As CheckBox
    Friend WithEvents GridCheckBox As CheckBox
    Friend WithEvents SmoothCheckBox As CheckBox
    Friend WithEvents InvertCheckBox As CheckBox
    Friend WithEvents ShowLabelsCheckBox As CheckBox
    Friend WithEvents PreviewCheckBox As CheckBox
    Friend WithEvents ClearButton As Button
    Friend WithEvents TrayContextMenu As ContextMenuStrip
    Friend WithEvents ExportMenuItem As ToolStripMenuItem
End Class
