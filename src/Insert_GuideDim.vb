' Reads the dimension objects whose ids the Insert class stores, and caches their geometry and
' rounded measured values in class fields, for three sets of dimensions: primary, secondary and
' tertiary. Each function checks the active document's settings to pick which groups to read:
' lengths, widths and angles. Each group sits in its own Try block, so one failing group does not
' stop the later groups. The secondary set is skipped entirely for one model scale factor. The ids
' must be set before these functions run, and the value fields hold whatever was last read
' successfully.
Imports Rhino
Imports Rhino.Display
Imports System.Windows.Forms
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports System.Windows.Forms.ComboBox

Partial Public Class Insert
	''' <summary>
	''' Fills the primary dimension and value fields. The show flags are read from
	''' RhinoDoc.ActiveDoc, but the ids are looked up in doc, so both should refer to the same
	''' document.
	''' </summary>
	Friend Function ApplyPrimaryDimensions(doc As RhinoDoc)
		Dim settings As DocumentSettings = GetDocumentSettings(RhinoDoc.ActiveDoc)
		Dim showLengths As Boolean = GetDocumentSettings(RhinoDoc.ActiveDoc).ShowLengthDimensions = True
		' If FindId returns Nothing, or the geometry is not a LinearDimension, the next member
		' access throws. That exits the Try, so dimensions earlier in the group keep their new
		' values and later ones keep their old values.
		If showLengths Then
			Try
				dimPrimaryLength1 = TryCast(doc.Objects.FindId(idPrimaryLength1).Geometry, LinearDimension)
				' Math.Round with no digit count rounds to a whole number, with halves going to
				' the even neighbour, so 1234.5 becomes 1234 and 1235.5 becomes 1236.
				valuePrimaryLength1 = Math.Round(dimPrimaryLength1.NumericValue)
				dimPrimaryLength2 = TryCast(doc.Objects.FindId(idPrimaryLength2).Geometry, LinearDimension)
				valuePrimaryLength2 = Math.Round(dimPrimaryLength2.NumericValue)
				dimPrimaryLength3 = TryCast(doc.Objects.FindId(idPrimaryLength3).Geometry, LinearDimension)
				valuePrimaryLength3 = Math.Round(dimPrimaryLength3.NumericValue)
				dimPrimaryLength4 = TryCast(doc.Objects.FindId(idPrimaryLength4).Geometry, LinearDimension)
				valuePrimaryLength4 = Math.Round(dimPrimaryLength4.NumericValue)
			Catch ex As Exception
			End Try
		End If
		' Widths 1 to 4 are read in order, and a failure stops the group at that point, as for
		' lengths. Unlike the length group, this one writes the exception message to the Rhino
		' command line.
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowWidthDimensions = True Then
			Try
				dimPrimaryWidth1 = TryCast(doc.Objects.FindId(idPrimaryWidth1).Geometry, LinearDimension)
				valuePrimaryWidth1 = Math.Round(dimPrimaryWidth1.NumericValue)
				dimPrimaryWidth2 = TryCast(doc.Objects.FindId(idPrimaryWidth2).Geometry, LinearDimension)
				valuePrimaryWidth2 = Math.Round(dimPrimaryWidth2.NumericValue)
				dimPrimaryWidth3 = TryCast(doc.Objects.FindId(idPrimaryWidth3).Geometry, LinearDimension)
				valuePrimaryWidth3 = Math.Round(dimPrimaryWidth3.NumericValue)
				dimPrimaryWidth4 = TryCast(doc.Objects.FindId(idPrimaryWidth4).Geometry, LinearDimension)
				valuePrimaryWidth4 = Math.Round(dimPrimaryWidth4.NumericValue)
				' Widths 5 and 6 are read only when this flag is set, so their ids need to be
				' valid only in that case.
				If primaryExtraWidthsEnabled Then
					If primaryExtraWidthsEnabled Then
						dimPrimaryWidth5 = TryCast(doc.Objects.FindId(idPrimaryWidth5).Geometry, LinearDimension)
						valuePrimaryWidth5 = Math.Round(dimPrimaryWidth5.NumericValue)
						dimPrimaryWidth6 = TryCast(doc.Objects.FindId(idPrimaryWidth6).Geometry, LinearDimension)
						valuePrimaryWidth6 = Math.Round(dimPrimaryWidth6.NumericValue)
					End If
				End If
			Catch ex As Exception
				RhinoApp.WriteLine(ex.Message)
			End Try
		End If
		' Angles are rounded to a per-dimension number of decimal places. For example, with
		' decimalsPrimaryAngle1 = 1, a value of 44.96 becomes 45.0.
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowAngleDimensions = True Then
			Try
				dimPrimaryAngle1 = TryCast(doc.Objects.FindId(idPrimaryAngle1).Geometry, AngularDimension)
				valuePrimaryAngle1 = Math.Round(dimPrimaryAngle1.NumericValue, decimalsPrimaryAngle1)
				dimPrimaryAngle2 = TryCast(doc.Objects.FindId(idPrimaryAngle2).Geometry, AngularDimension)
				valuePrimaryAngle2 = Math.Round(dimPrimaryAngle2.NumericValue, decimalsPrimaryAngle2)
			Catch ex As Exception
			End Try
		End If
	End Function

	''' <summary>
	''' Reads the secondary set in the same way as the primary set.
	''' </summary>
	Friend Function ApplySecondaryDimensions(doc As RhinoDoc)
		' When the model scale factor equals the value from NumericConstants.GetDouble(48), the
		' function returns before touching any secondary field, so those fields keep their earlier
		' values.
		Dim isDefaultScale As Boolean = GetModelSettings(RhinoDoc.ActiveDoc).ScaleFactor = NumericConstants.GetDouble(48)
		If isDefaultScale Then
			Exit Function
		End If
		Dim settings As DocumentSettings = GetDocumentSettings(RhinoDoc.ActiveDoc)
		Dim showLengths As Boolean = GetDocumentSettings(RhinoDoc.ActiveDoc).ShowLengthDimensions = True
		' Secondary lengths 1 to 4 are read in sequence, and an exception is written to the
		' command line.
		If showLengths Then
			Try
				dimSecondaryLength1 = TryCast(doc.Objects.FindId(idSecondaryLength1).Geometry, LinearDimension)
				valueSecondaryLength1 = Math.Round(dimSecondaryLength1.NumericValue)
				dimSecondaryLength2 = TryCast(doc.Objects.FindId(idSecondaryLength2).Geometry, LinearDimension)
				valueSecondaryLength2 = Math.Round(dimSecondaryLength2.NumericValue)
				dimSecondaryLength3 = TryCast(doc.Objects.FindId(idSecondaryLength3).Geometry, LinearDimension)
				valueSecondaryLength3 = Math.Round(dimSecondaryLength3.NumericValue)
				dimSecondaryLength4 = TryCast(doc.Objects.FindId(idSecondaryLength4).Geometry, LinearDimension)
				valueSecondaryLength4 = Math.Round(dimSecondaryLength4.NumericValue)
			Catch ex As Exception
				RhinoApp.WriteLine(ex.Message)
			End Try
		End If
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowWidthDimensions = True Then
			Try
				dimSecondaryWidth1 = TryCast(doc.Objects.FindId(idSecondaryWidth1).Geometry, LinearDimension)
				valueSecondaryWidth1 = Math.Round(dimSecondaryWidth1.NumericValue)
				dimSecondaryWidth2 = TryCast(doc.Objects.FindId(idSecondaryWidth2).Geometry, LinearDimension)
				valueSecondaryWidth2 = Math.Round(dimSecondaryWidth2.NumericValue)
				dimSecondaryWidth3 = TryCast(doc.Objects.FindId(idSecondaryWidth3).Geometry, LinearDimension)
				valueSecondaryWidth3 = Math.Round(dimSecondaryWidth3.NumericValue)
				dimSecondaryWidth4 = TryCast(doc.Objects.FindId(idSecondaryWidth4).Geometry, LinearDimension)
				valueSecondaryWidth4 = Math.Round(dimSecondaryWidth4.NumericValue)
			Catch ex As Exception
			End Try
		End If
		' Angles 1 and 2 use their own decimal counts, decimalsSecondaryAngle1 and
		' decimalsSecondaryAngle2.
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowAngleDimensions = True Then
			Try
				dimSecondaryAngle1 = TryCast(doc.Objects.FindId(idSecondaryAngle1).Geometry, AngularDimension)
				valueSecondaryAngle1 = Math.Round(dimSecondaryAngle1.NumericValue, decimalsSecondaryAngle1)
				dimSecondaryAngle2 = TryCast(doc.Objects.FindId(idSecondaryAngle2).Geometry, AngularDimension)
				valueSecondaryAngle2 = Math.Round(dimSecondaryAngle2.NumericValue, decimalsSecondaryAngle2)
			Catch ex As Exception
			End Try
		End If
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowHeightDimensions = True Then
			Try
			Catch ex As Exception
			End Try
		End If
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowExtraDimensions = True Then
			Try
			Catch ex As Exception
			End Try
		End If
	End Function

	''' <summary>
	''' Reads the tertiary set. This set has only a conditional fourth length and no extra widths.
	''' </summary>
	Friend Function ApplyTertiaryDimensions(doc As RhinoDoc)
		Dim settings As DocumentSettings = GetDocumentSettings(RhinoDoc.ActiveDoc)
		Dim showLengths As Boolean = GetDocumentSettings(RhinoDoc.ActiveDoc).ShowLengthDimensions = True
		If showLengths Then
			Try
				dimTertiaryLength1 = TryCast(doc.Objects.FindId(idTertiaryLength1).Geometry, LinearDimension)
				valueTertiaryLength1 = Math.Round(dimTertiaryLength1.NumericValue)
				dimTertiaryLength2 = TryCast(doc.Objects.FindId(idTertiaryLength2).Geometry, LinearDimension)
				valueTertiaryLength2 = Math.Round(dimTertiaryLength2.NumericValue)
				dimTertiaryLength3 = TryCast(doc.Objects.FindId(idTertiaryLength3).Geometry, LinearDimension)
				valueTertiaryLength3 = Math.Round(dimTertiaryLength3.NumericValue)
				' Length 4 is looked up only when tertiaryExtraLengthEnabled is true. Otherwise
				' dimTertiaryLength4 and valueTertiaryLength4 are left as they were.
				If tertiaryExtraLengthEnabled Then
					dimTertiaryLength4 = TryCast(doc.Objects.FindId(idTertiaryLength4).Geometry, LinearDimension)
					valueTertiaryLength4 = Math.Round(dimTertiaryLength4.NumericValue)
				End If
			Catch ex As Exception
				RhinoApp.WriteLine(ex.Message)
			End Try
		End If
		' Tertiary widths 1 to 4 are rounded to whole numbers. A failure partway through leaves
		' the remaining widths unchanged, and no message is written.
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowWidthDimensions = True Then
			Try
				dimTertiaryWidth1 = TryCast(doc.Objects.FindId(idTertiaryWidth1).Geometry, LinearDimension)
				valueTertiaryWidth1 = Math.Round(dimTertiaryWidth1.NumericValue)
				dimTertiaryWidth2 = TryCast(doc.Objects.FindId(idTertiaryWidth2).Geometry, LinearDimension)
				valueTertiaryWidth2 = Math.Round(dimTertiaryWidth2.NumericValue)
				dimTertiaryWidth3 = TryCast(doc.Objects.FindId(idTertiaryWidth3).Geometry, LinearDimension)
				valueTertiaryWidth3 = Math.Round(dimTertiaryWidth3.NumericValue)
				dimTertiaryWidth4 = TryCast(doc.Objects.FindId(idTertiaryWidth4).Geometry, LinearDimension)
				valueTertiaryWidth4 = Math.Round(dimTertiaryWidth4.NumericValue)
			Catch ex As Exception
			End Try
		End If
		' Tertiary angles are rounded using decimalsTertiaryAngle1 and decimalsTertiaryAngle2,
		' just like the other two sets.
		If GetDocumentSettings(RhinoDoc.ActiveDoc).ShowAngleDimensions = True Then
			Try
				dimTertiaryAngle1 = TryCast(doc.Objects.FindId(idTertiaryAngle1).Geometry, AngularDimension)
				valueTertiaryAngle1 = Math.Round(dimTertiaryAngle1.NumericValue, decimalsTertiaryAngle1)
				dimTertiaryAngle2 = TryCast(doc.Objects.FindId(idTertiaryAngle2).Geometry, AngularDimension)
				valueTertiaryAngle2 = Math.Round(dimTertiaryAngle2.NumericValue, decimalsTertiaryAngle2)
			Catch ex As Exception
			End Try
		End If
	End Function
End Class
