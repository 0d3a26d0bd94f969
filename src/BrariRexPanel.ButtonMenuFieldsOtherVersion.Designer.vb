Partial Class BrariRexPanel
    Inherits System.Windows.Forms.UserControl

    Private WithEvents EditCurveButton As Button
    Friend WithEvents PrimaryButton As Button
    Friend WithEvents SecondaryButton As Button
    Friend WithEvents TertiaryButton As Button
    Friend WithEvents PrimaryContextMenu As ContextMenuStrip
    Friend WithEvents SecondaryContextMenu As ContextMenuStrip
    Friend WithEvents FirstMenuItem As ToolStripMenuItem
    Friend WithEvents SecondMenuItem As ToolStripMenuItem
    Friend WithEvents ThirdMenuItem As ToolStripMenuItem
    Friend WithEvents FourthMenuItem As ToolStripMenuItem
    Friend WithEvents FifthMenuItem As ToolStripMenuItem
    Friend WithEvents SixthMenuItem As ToolStripMenuItem
    Friend WithEvents FirstRadioButton As RadioButton
    Friend WithEvents SecondRadioButton As RadioButton
    Friend WithEvents ThirdContextMenu As ContextMenuStrip
    Friend WithEvents SeventhMenuItem As ToolStripMenuItem
    Friend WithEvents EighthMenuItem As ToolStripMenuItem
    Friend WithEvents FourthButton As Button
    Friend WithEvents OptionsGroupBox As GroupBox
    Friend WithEvents PanelToolTip As ToolTip
    Friend WithEvents NinthMenuItem As ToolStripMenuItem
    Friend WithEvents TenthMenuItem As ToolStripMenuItem
    Friend WithEvents ThirdRadioButton As RadioButton
    Friend WithEvents FifthButton As Button
    Friend WithEvents EleventhMenuItem As ToolStripMenuItem
    Friend WithEvents TwelfthMenuItem As ToolStripMenuItem
    Friend WithEvents ThirteenthMenuItem As ToolStripMenuItem
    Friend WithEvents FourthContextMenu As ContextMenuStrip
    Friend WithEvents FourteenthMenuItem As ToolStripMenuItem
    Friend WithEvents FifteenthMenuItem As ToolStripMenuItem
    Friend WithEvents SixteenthMenuItem As ToolStripMenuItem
End Class
