Partial Friend NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenPagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SavePagesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearCacheMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CacheEnabledBox As CheckBox
    Friend WithEvents LogRequestsBox As CheckBox
    Friend WithEvents CompressPagesBox As CheckBox
    Friend WithEvents ExpireEntriesBox As CheckBox
    Friend WithEvents DefaultModeButton As RadioButton
    Friend WithEvents AutoRefreshBox As CheckBox
    Friend WithEvents PageSizeCombo As ComboBox
    Friend WithEvents CacheLevelCombo As ComboBox
    Friend WithEvents PageSizeLabel As Label
    Friend WithEvents CacheLevelLabel As Label
    Friend WithEvents ExpiryLabel As Label
    Friend WithEvents EncodingCombo As ComboBox
    Friend WithEvents EncodingLabel As Label
    Friend WithEvents HelpToolTip As ToolTip

    Private Shared _isInitialized As Boolean

    Public Shared Property VerboseLogging As Boolean
        Get
            Return _isInitialized
        End Get
        Set(value As Boolean)
            _isInitialized = value
        End Set
    End Property
End Class
