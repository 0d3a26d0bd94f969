' Computes per-grip displacement vectors from an RTree of sample points, and provides two
' script-runner commands that prompt for settings on the plug-in's bottom component and insert.
' MorphContext holds the tree, the Points and Directions lists that the tree ids index into, and
' the limits. Its UpdateGripVectors collects tree hits through a HitBuffer callback and writes
' results into the shared GripVectors dictionary. Both commands check the license, reset the
' cancel flag and enable the panel, and refuse to run while an operation is active.
Imports System.Collections.Concurrent
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input

Namespace BrariRex

	Partial Public Class Morph
		Inherits Command

		Partial Friend NotInheritable Class HitCollector

			Friend Sub OnTreeHit(sender As Object, e As RTreeEventArgs)
				Hits.Add(e.Id)
			End Sub
		End Class

		Friend NotInheritable Class MorphContext
			Public Tree As RTree
			Public Radius As Double
			Public Directions As Vector3d()
			Public Points As List(Of Point3d)
			Public Threshold As Double
			Public Tolerance As Double
			Public GripVectors As ConcurrentDictionary(Of GripObject, Vector3d)

			''' <summary>
			''' Copies references only, so the new context shares the tree, lists, array and
			''' dictionary with the original; Nothing leaves every field at its default.
			''' </summary>
			Public Sub New(other As MorphContext)
				If other IsNot Nothing Then
					Tree = other.Tree
					Radius = other.Radius
					Directions = other.Directions
					Points = other.Points
					Threshold = other.Threshold
					Tolerance = other.Tolerance
					GripVectors = other.GripVectors
				End If
			End Sub

			''' <summary>
			''' Tree ids are used directly as indices into Directions and Points, so the tree must
			''' be built from those lists in the same order; a non-grip object leaves GripVectors
			''' untouched.
			''' </summary>
			Friend Sub UpdateGripVectors(GripRhinoObject As RhinoObject)
				Dim buffer As New HitBuffer(Nothing)
				Dim grip As GripObject = TryCast(GripRhinoObject, GripObject)
				If grip Is Nothing Then Return

				Dim sum As New Vector3d(0, 0, 0)
				Dim count As Integer = 0
				Dim location As Point3d = grip.CurrentLocation
				' The buffer was constructed with Nothing, so Hits must exist before the search
				' callback adds to it.
				buffer.Hits = New List(Of Integer)()

				Tree.Search(New Sphere(location, Radius), AddressOf buffer.OnSearchHit)

				For Each index As Integer In buffer.Hits
					Dim direction As Vector3d = Directions(index)
					Dim distance As Double = location.DistanceTo(Points(index))
					' Hits inside the sphere but beyond Threshold are skipped, so the effective
					' reach is the smaller of Radius and Threshold.
					Dim outside As Boolean = distance > Threshold
					If Not outside Then
						Dim scaledDistance As Double = Math.Abs(distance)
						Dim weight As Double = DataTables.GetDouble(58) * (DataTables.GetDouble(21) - scaledDistance / Radius)
						' Weight falls linearly with distance over Radius; zero or negative
						' weights neither contribute nor count toward the average.
						If weight <= 0 Then Continue For

						Dim increment As Vector3d = direction * weight
						' An increment of length 3 with Tolerance 1 keeps its direction at length
						' 1, while shorter increments pass unchanged.
						If increment.Length > Tolerance Then
							increment.Unitize()
							increment = increment * Tolerance
						End If
						sum = sum + increment
						count += 1
					End If
				Next

				' Accepted increments (1,0,0) and (0,1,0) average to (0.5,0.5,0); with none, the
				' grip is reset to zero instead of keeping its old entry.
				If count > 0 Then
					GripVectors(grip) = sum / count
				Else
					GripVectors(grip) = Vector3d.Zero
				End If
			End Sub
		End Class

		Friend NotInheritable Class HitBuffer
			Public Hits As List(Of Integer)

			Public Sub New(other As HitBuffer)
				If other IsNot Nothing Then
					Hits = other.Hits
				End If
			End Sub

			Friend Sub OnSearchHit(sender As Object, e As RTreeEventArgs)
				Hits.Add(e.Id)
			End Sub
		End Class

	End Class

	<CommandStyle(Style.ScriptRunner)>
	Public Class AdjustBottomComponentParameterization
		Inherits Command

		Private Shared _instance As AdjustBottomComponentParameterization

		Public Sub New()
			' Each construction overwrites the shared field, so Instance returns the latest
			' command object.
			_instance = Me
		End Sub

		Public Shared ReadOnly Property Instance() As AdjustBottomComponentParameterization
			Get
				Return _instance
			End Get
		End Property

		Public Overrides ReadOnly Property EnglishName() As String
			Get
				Return "AdjustBottomComponentParameterization"
			End Get
		End Property

		Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

			If Not BrariRexPlugIn.Instance.IsLicensed Then
				BrariRexPlugIn.Instance.ShowLicenseDialog()
				Return Result.Failure
			End If

			' If ActiveModule holds any text, the command returns Success before the flag or panel
			' are touched.
			If BrariRexPlugIn.Instance.ActiveModule <> "" Then Return Result.Success

			BrariRexPlugIn.Instance.CommandCanceled = False
			BrariRexPlugIn.Instance.m_UserControl.MainPanel.Enabled = True

			If BrariRexPlugIn.Instance.ActiveOperation.IsRunning Then
				MsgBox("")
				Return Result.Failure
			End If

			Dim bottomComponent As Bottom = BrariRexPlugIn.Instance.Bottom
			Dim parameterization As Integer = CInt(bottomComponent.Parameterization)
			RhinoGet.GetNumber("", False, parameterization)

			' Values other than 0 or 1 end the command without changing the component or asking
			' about IncludeBottom.
			If parameterization <> 0 And parameterization <> 1 Then
				MsgBox("")
				Return Result.Success
			End If

			bottomComponent.Parameterization = parameterization
			' A property passed ByRef is written back after the call, so the answer lands in
			' IncludeBottom.
			RhinoGet.GetBool("", False, "", "", BrariRexPlugIn.Instance.Bottom.IncludeBottom)

			Return Result.Success

		End Function
	End Class

	<CommandStyle(Style.ScriptRunner)>
	Public Class AdjustFootbedDepth
		Inherits Command

		Private Shared _instance As AdjustFootbedDepth

		Public Sub New()
			_instance = Me
		End Sub

		Public Shared ReadOnly Property Instance() As AdjustFootbedDepth
			Get
				Return _instance
			End Get
		End Property

		Public Overrides ReadOnly Property EnglishName() As String
			Get
				Return "AdjustFootbedDepth"
			End Get
		End Property

		Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

			If Not BrariRexPlugIn.Instance.IsLicensed Then
				BrariRexPlugIn.Instance.ShowLicenseDialog()
				Return Result.Failure
			End If

			BrariRexPlugIn.Instance.CommandCanceled = False
			BrariRexPlugIn.Instance.m_UserControl.MainPanel.Enabled = True

			If BrariRexPlugIn.Instance.ActiveOperation.IsRunning Then
				MsgBox("")
				Return Result.Failure
			End If

			Dim lastModel As Last = BrariRexPlugIn.Instance.Last
			Dim currentInsert As Insert = BrariRexPlugIn.Instance.Insert
			Dim footModel As Foot = BrariRexPlugIn.Instance.Foot

			' An invalid insert stops the command before any depth is asked, still returning
			' Success.
			If Not currentInsert.IsValid Then
				MsgBox("")
				Return Result.Success
			End If

			' Depths are asked in heel, middle, toe order and written into the insert with no
			' range check.
			With currentInsert
				RhinoGet.GetNumber("", False, .InsertDepthAtHeel)
				RhinoGet.GetNumber("", False, .InsertDepth)
				RhinoGet.GetNumber("", False, .InsertDepthAtToe)
			End With

			Return Result.Success

		End Function
	End Class

End Namespace
