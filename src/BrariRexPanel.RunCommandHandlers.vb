' Seven event handlers with the standard sender/EventArgs signature run one identical sequence and
' differ only in the StringTable.sus indices they pass. Each first asks SingletonHolder471.tau
' about the plug-in instance. When that is False, the handler passes the plug-in to
' SingletonHolder472.taw and does nothing else. When it is True, it may call StateApplier.tsb,
' then calls tay, aakq and tbc in that order. Last, if ControlChecker.abou returns False for the
' panel's resolved control, it shows a message box and calls CommandPrompt2.tny. The plug-in is
' fetched again through SingletonHolder455.GetPlugIn for every call instead of being kept in a
' local.
Imports System.Security.AccessControl
Imports Newtonsoft.Json
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.UI
Imports System.Drawing.Drawing2D
Imports BrariRex.My.Resources


Partial Public Class BrariRexPanel
	Inherits UserControl

	''' <summary>
	''' Template for the other six handlers. The parameters a and b are never read. Here aakq and
	''' the message box share index 87480, while the prompt uses 87473.
	''' </summary>
	Private Sub RunSecondCommand(a As Object, b As EventArgs)
		' Only this branch touches document settings or the UI; the Else branch calls taw alone.
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				' Runs only when trz returns False. Its second argument is ShapeLookup.tma applied
				' to the same plug-in. The trailing flags are True, True, False in every handler.
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			' Reached on both outcomes of the trz check, and always called with False.
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			' Pairs the document settings obtained from the plug-in with this handler's string.
			' This call comes before tbc and before the abou check.
			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87480))
			' tba receives the plug-in's m_UserControl field, and its result goes to tbc with
			' True.
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			' abou is given the control that HandleResolver.GetControl resolves from this panel.
			' The message box and the prompt run only when abou returns False.
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				' FormResolver.awnx(Me) supplies the owner argument for the message box.
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(87480))
				' The prompt text can use a different index from the message, and the flag is
				' False in every handler.
				CommandPrompt2.tny(StringTable.sus(87473), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence as RunSecondCommand; indices are 87619 for aakq, 87664 for the message and
	''' 87635 for the prompt.
	''' </summary>
	Private Sub RunFirstCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87619))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(87664))
				CommandPrompt2.tny(StringTable.sus(87635), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence; indices are 87442, 87535 and 87545.
	''' </summary>
	Private Sub RunThirdCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87442))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(87535))
				CommandPrompt2.tny(StringTable.sus(87545), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence; like RunSecondCommand, aakq and the message share 87512, and the prompt uses
	''' 87509.
	''' </summary>
	Private Sub RunFourthCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87512))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(87512))
				CommandPrompt2.tny(StringTable.sus(87509), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence; indices are 87391, 87219 and 87168.
	''' </summary>
	Private Sub RunFifthCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87391))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(87219))
				CommandPrompt2.tny(StringTable.sus(87168), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence; indices are 87024, 86847 and 86893.
	''' </summary>
	Private Sub RunSixthCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(87024))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(86847))
				CommandPrompt2.tny(StringTable.sus(86893), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub

	''' <summary>
	''' Same sequence; indices are 86684, 86761 and 86779.
	''' </summary>
	Private Sub RunSeventhCommand(a As Object, b As EventArgs)
		If SingletonHolder471.tau(SingletonHolder455.GetPlugIn()) Then
			If Not PluginCheckAlt.trz(SingletonHolder455.GetPlugIn()) Then
				StateApplier.tsb(SingletonHolder455.GetPlugIn(), ShapeLookup.tma(SingletonHolder455.GetPlugIn()), True, True, False)
			End If
			SingletonHolder473.tay(SingletonHolder455.GetPlugIn(), False)

			ErrorReporter.aakq(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), StringTable.sus(86684))
			SingletonHolder475.tbc(SingletonHolder474.tba(SingletonHolder455.GetPlugIn().m_UserControl), True)
			If Not ControlChecker.abou(HandleResolver.GetControl(Me)) Then
				MessageBoxer.Show(FormResolver.awnx(Me), StringTable.sus(86761))
				CommandPrompt2.tny(StringTable.sus(86779), False)
			End If
		Else
			SingletonHolder472.taw(SingletonHolder455.GetPlugIn())
		End If
	End Sub
End Class
