<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
<System.Runtime.InteropServices.Guid("83D6FCC8-4F31-4AE3-BF60-C6528DB232D0")>
Partial Class BrariRexPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
        If disposing AndAlso _components IsNot Nothing Then
          _components.Dispose()
        End If
      Finally
        MyBase.Dispose(disposing)
      End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents ActionButton1 As Button
    Friend WithEvents ActionButton2 As Button
    Friend WithEvents ActionButton3 As Button
    Friend WithEvents ActionButton4 As Button
    Friend WithEvents ContextMenu1 As ContextMenuStrip
    Friend WithEvents ContextMenu2 As ContextMenuStrip
    Friend WithEvents MenuItem1 As ToolStripMenuItem
    Friend WithEvents MenuItem2 As ToolStripMenuItem
    Friend WithEvents MenuItem3 As ToolStripMenuItem
    Friend WithEvents MenuItem4 As ToolStripMenuItem
    Friend WithEvents MenuItem5 As ToolStripMenuItem
    Friend WithEvents MenuItem6 As ToolStripMenuItem
    Friend WithEvents ModeRadioButton1 As RadioButton
    Friend WithEvents ModeRadioButton2 As RadioButton
    Friend WithEvents ContextMenu3 As ContextMenuStrip
    Friend WithEvents MenuItem7 As ToolStripMenuItem
    Friend WithEvents MenuItem8 As ToolStripMenuItem
    Friend WithEvents ActionButton5 As Button
    Friend WithEvents OptionsGroup As GroupBox
    Friend WithEvents HintTooltip As ToolTip
    Friend WithEvents MenuItem9 As ToolStripMenuItem
    Friend WithEvents MenuItem10 As ToolStripMenuItem
    Friend WithEvents ModeRadioButton3 As RadioButton
    Friend WithEvents ActionButton6 As Button
    Friend WithEvents MenuItem11 As ToolStripMenuItem
    Friend WithEvents MenuItem12 As ToolStripMenuItem
    Friend WithEvents MenuItem13 As ToolStripMenuItem
    Friend WithEvents ContextMenu4 As ContextMenuStrip
    Friend WithEvents MenuItem14 As ToolStripMenuItem
    Friend WithEvents MenuItem15 As ToolStripMenuItem
    Friend WithEvents MenuItem16 As ToolStripMenuItem
    Friend WithEvents MenuItem17 As ToolStripMenuItem
    Friend WithEvents ContextMenu5 As ContextMenuStrip
    Friend WithEvents MenuItem18 As ToolStripMenuItem
    Friend WithEvents MenuItem19 As ToolStripMenuItem
    Friend WithEvents MenuItem20 As ToolStripMenuItem
    Friend WithEvents MenuItem21 As ToolStripMenuItem
    Friend WithEvents MenuItem22 As ToolStripMenuItem
    Friend WithEvents ActionButton7 As Button
    Friend WithEvents ActionButton8 As Button
    Friend WithEvents ActionButton9 As Button
    Friend WithEvents ActionButton10 As Button
    Friend WithEvents ActionButton11 As Button
    Friend WithEvents InfoLabel1 As Label
    Friend WithEvents Slider1 As TrackBar
    Friend WithEvents Slider2 As TrackBar
    Friend WithEvents InfoLabel2 As Label
    Friend WithEvents Slider3 As TrackBar
    Friend WithEvents InfoLabel3 As Label
    Friend WithEvents Slider4 As TrackBar
    Friend WithEvents InfoLabel4 As Label
    Friend WithEvents Slider5 As TrackBar
    Friend WithEvents InfoLabel5 As Label
    Friend WithEvents OptionCheck1 As CheckBox
    Friend WithEvents OptionCheck2 As CheckBox
    Friend WithEvents OptionCheck3 As CheckBox
    Friend WithEvents OptionCheck4 As CheckBox
    Friend WithEvents OptionCheck5 As CheckBox
    Friend WithEvents OptionCheck6 As CheckBox
    Friend WithEvents OptionCheck7 As CheckBox
    Friend WithEvents ActionButton12 As Button
    Friend WithEvents ContextMenu6 As ContextMenuStrip
    Friend WithEvents MenuItem23 As ToolStripMenuItem
    Friend WithEvents MenuItem24 As ToolStripMenuItem
    Friend WithEvents MenuItem25 As ToolStripMenuItem
    Friend WithEvents MenuItem26 As ToolStripMenuItem
    Friend WithEvents MenuItem27 As ToolStripMenuItem
    Friend WithEvents MenuItem28 As ToolStripMenuItem
    Friend WithEvents MenuItem29 As ToolStripMenuItem
    Friend WithEvents MenuItem30 As ToolStripMenuItem
    Friend WithEvents MenuItem31 As ToolStripMenuItem
    Friend WithEvents StatusLabel1 As Label
    Friend WithEvents StatusLabel2 As Label
    Friend WithEvents StatusLabel3 As Label
    Friend WithEvents StatusLabel4 As Label
    Friend WithEvents StatusLabel5 As Label
    Friend WithEvents StatusLabel6 As Label
    Friend WithEvents StatusLabel7 As Label
    Friend WithEvents StatusLabel8 As Label
    Friend WithEvents StatusLabel9 As Label
    Friend WithEvents StatusLabel10 As Label
    Friend WithEvents StatusLabel11 As Label
    Friend WithEvents StatusLabel12 As Label
    Friend WithEvents StatusLabel13 As Label
    Friend WithEvents ValueBox1 As TextBox
    Friend WithEvents ValueBox2 As TextBox
    Friend WithEvents ValueBox3 As TextBox
    Friend WithEvents ValueBox4 As TextBox
    Friend WithEvents ValueBox5 As TextBox
    Friend WithEvents ValueBox6 As TextBox
    Friend WithEvents ValueBox7 As TextBox
    Friend WithEvents ValueBox8 As TextBox
    Friend WithEvents ValueBox9 As TextBox
    Friend WithEvents ValueBox10 As TextBox
    Friend WithEvents ValueBox11 As TextBox
    Friend WithEvents ValueBox12 As TextBox
    Friend WithEvents ValueBox13 As TextBox
    Friend WithEvents ValueBox14 As TextBox
    Friend WithEvents ValueBox15 As TextBox
    Friend WithEvents ValueBox16 As TextBox
    Friend WithEvents ValueBox17 As TextBox
    Friend WithEvents ValueBox18 As TextBox
    Friend WithEvents ValueBox19 As TextBox
    Friend WithEvents ValueBox20 As TextBox
    Friend WithEvents ValueBox21 As TextBox
    Friend WithEvents ValueBox22 As TextBox
    Friend WithEvents ValueBox23 As TextBox
    Friend WithEvents ValueBox24 As TextBox
    Friend WithEvents ValueBox25 As TextBox
    Friend WithEvents ValueBox26 As TextBox
    Friend WithEvents ValueBox27 As TextBox
    Friend WithEvents ValueBox28 As TextBox
    Friend WithEvents ValueBox29 As TextBox
    Friend WithEvents ValueBox30 As TextBox
    Friend WithEvents ValueBox31 As TextBox
    Friend WithEvents ValueBox32 As TextBox
    Friend WithEvents ValueBox33 As TextBox
    Friend WithEvents StatusLabel14 As Label
    Friend WithEvents ValueBox34 As TextBox
    Friend WithEvents ValueBox35 As TextBox
    Friend WithEvents ValueBox36 As TextBox
    Friend WithEvents StatusLabel15 As Label
    Friend WithEvents OptionCheck8 As CheckBox
    Friend WithEvents OptionCheck9 As CheckBox
    Friend WithEvents MenuItem32 As ToolStripMenuItem
    Friend WithEvents ValueBox37 As TextBox
    Friend WithEvents ValueBox38 As TextBox
    Friend WithEvents ValueBox39 As TextBox
    Friend WithEvents StatusLabel16 As Label
    Friend WithEvents ActionButton13 As Button
    Friend WithEvents ContextMenu7 As ContextMenuStrip
    Friend WithEvents MenuItem33 As ToolStripMenuItem
    Friend WithEvents MenuItem34 As ToolStripMenuItem
    Friend WithEvents MenuItem35 As ToolStripMenuItem
    Friend WithEvents ActionButton14 As Button
    Friend WithEvents MenuItem36 As ToolStripMenuItem
    Friend WithEvents MenuItem37 As ToolStripMenuItem
    Friend WithEvents ValueBox40 As TextBox
    Friend WithEvents BackgroundJob As System.ComponentModel.BackgroundWorker
    Friend WithEvents OptionCheck10 As CheckBox
    Friend WithEvents OptionCheck11 As CheckBox
End Class
