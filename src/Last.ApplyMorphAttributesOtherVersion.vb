' Adds the geometry held by a Last instance to a Rhino document and records the id of each added
' object, on the instance itself or, for notes, on a shared notes object. Two routines do this for
' two geometry sets. One picks between alternative main geometries by the Holder220 settings flag
' and uses the same flag to narrow its groups; the other adds a fixed main piece and larger
' unconditional groups. Both read flags from a settings object reached through a singleton. Both
' add the main piece first and stop there when mainOnly is set; otherwise they add notes, copy a
' value from the instance into the settings, then add each enabled group in turn.
Imports Rhino

Partial Public Class Last


    ''' <summary>
    ''' Each add call gets what DocumentAccess2 returns for doc, a geometry read from this instance,
    ''' and attributes built from the current settings. The Holder220 flag is read three times: it
    ''' chooses the main geometry, and when True it also drops two SingletonSlot055 pieces and the
    ''' whole SingletonSlot062 group. For example, with mainOnly False and SingletonSlot055,
    ''' SingletonSlot062 and SingletonSlot067 all True, Holder220 False adds 1 + 4 + 16 + 1 = 22
    ''' pieces and Holder220 True adds 1 + 2 + 0 + 1 = 4, each plus up to two notes.
    ''' </summary>
    Friend Overloads Sub ApplyMorphAttributes(ByVal doc As RhinoDoc, ByVal mainOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())

        'familyPiece
        If Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = False Then
            ' Holder220 False takes the main geometry from Holder417 and True takes it from
            ' Holder218. Both branches store the new id through FamilyPieceAccessor, so later code
            ' finds it in one slot whichever geometry was used.
            FamilyPieceAccessor.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder417.GetGeometry(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        Else
            FamilyPieceAccessor.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder218.GetGeometry(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' With mainOnly True only the main piece is added: notes are skipped and SingletonSlot213
        ' in the settings is not written. Otherwise, when the notes object holds a note, it is
        ' converted with CurveConverter4 and added with note attributes. Its id is stored on the
        ' shared notes object rather than on this instance, so every Last that runs this writes to
        ' that object. A Nothing note adds nothing and leaves the stored note id as it was.
        If mainOnly Then Return

        'note
        If LastAccessor37.GetNote(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance())) IsNot Nothing Then LastAccessor38.SetNoteId(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(LastAccessor37.GetNote(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()))), NoteAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' The noteApts curve is added only when the BrepSelector flag is True and the notes object
        ' holds one. It is added with ObjectAttributesFactory instead of the note attributes
        ' factory, and its id also goes to the shared notes object.
        If BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            'noteApts
            If LastAccessor39.GetNoteApts(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance())) IsNot Nothing Then LastAccessor40.SetNoteAptsId(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(LastAccessor39.GetNoteApts(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Copies a value from this instance into slot SingletonSlot213 of the shared settings.
        ' This runs before the group flags are read and before any group attributes are built from
        ' the settings, so those later reads see this instance's value. The main piece and notes
        ' above were added before this write.
        SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), LastAccessor41.GetValue(Me))

        ' When this flag is True, two pieces are always added. Two more are added only when
        ' Holder220 is False, the same flag that chose the main geometry.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            LastAccessor42.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder043.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor43.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder047.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            If Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = False Then
                LastAccessor44.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder045.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor45.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder049.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' This group is added only when this flag is True and Holder220 is False; with Holder220
        ' True it adds nothing even when enabled.
        If SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            If Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = False Then
                LastAccessor46.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder067.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor47.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder069.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor48.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder051.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor49.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder053.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ' The group mixes two add paths: SelfHolder geometry goes through
                ' AttributeFactory2 with AttributeFactory3 attributes, while LastAccessor geometry
                ' goes through ObjectFactory with AttributeFactory4 attributes. On each
                ' ObjectFactory line the geometry getter and the id setter are consecutive
                ' accessors, e.g. LastAccessor50 supplies the geometry and LastAccessor51 keeps
                ' the id.
                LastAccessor51.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor50.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor53.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor52.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor55.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor54.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor57.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor56.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor58.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder059.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor59.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder061.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor61.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor60.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor63.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor62.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor65.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor64.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor67.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor66.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor68.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder071.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastAccessor69.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder073.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' The single SingletonSlot067 piece goes through ExtraObjectFactory and does not depend on
        ' Holder220.
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            LastAccessor70.SetId(Me, ExtraObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder075.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
    End Sub

    ''' <summary>
    ''' Follows the same sequence as ApplyMorphAttributes for a second set of accessors, but the
    ''' main geometry comes only from Holder360 and no group is narrowed by Holder220. It also adds
    ''' one more optional piece under SingletonSlot072. With mainOnly False and every group flag
    ''' True it adds 1 + 4 + 16 + 1 + 1 = 23 pieces plus up to two notes; with mainOnly True it adds
    ''' 1.
    ''' </summary>
    Friend Overloads Sub ApplyObjectAttributes2(ByVal doc As RhinoDoc, ByVal mainOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())

        ' The main piece is added before the mainOnly check, so every call adds it and stores its
        ' id through LastAccessor01.
        LastAccessor01.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder360.GetGeometry(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))


        ' Returning here skips the notes, the SingletonSlot213 write and all groups.
        If mainOnly Then Return

        'note
        If LastAccessor02.GetNote(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance())) IsNot Nothing Then LastAccessor03.SetNoteId(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(LastAccessor02.GetNote(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()))), NoteAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' noteApts uses the same BrepSelector and Nothing checks as in ApplyMorphAttributes,
        ' through LastAccessor04 and LastAccessor05, and its id goes to the shared notes object.
        If BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            'noteApts
            If LastAccessor04.GetNoteApts(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance())) IsNot Nothing Then LastAccessor05.SetNoteAptsId(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(LastAccessor04.GetNoteApts(SingletonHolder456.GetNotes(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The value written to SingletonSlot213 here comes from LastAccessor06 and, as in the
        ' other routine, is in place before the group flags are read.
        SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), LastAccessor06.GetValue(Me))

        ' All four SingletonSlot055 pieces are added whenever the flag is True, with no Holder220
        ' condition.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            LastAccessor07.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder005.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor08.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder007.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor09.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder009.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor10.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder011.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' All 16 SingletonSlot062 pieces are added whenever the flag is True, using the same two
        ' add paths as the matching group in ApplyMorphAttributes.
        If SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            LastAccessor11.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder029.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor12.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder031.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor13.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder013.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor14.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder015.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' From here the LastAccessor pieces use ObjectFactory with AttributeFactory4, and the
            ' getter and setter are again consecutive, e.g. LastAccessor15 gives the geometry and
            ' LastAccessor16 keeps the id.
            LastAccessor16.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor15.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor18.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor17.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor20.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor19.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor22.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor21.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor23.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder021.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor24.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder023.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor26.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor25.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor28.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor27.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor30.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor29.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor32.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LastAccessor31.GetGeometry(Me), AttributeFactory4.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor33.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder033.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastAccessor34.SetId(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder035.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The SingletonSlot067 piece is added through ExtraObjectFactory, as in the other routine.
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then LastAccessor35.SetId(Me, ExtraObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder037.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' The SingletonSlot072 piece is added through AttributeCreatorAlt and is the last add of
        ' the call.
        If SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            LastAccessor36.SetId(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder041.GetGeometry(Me), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
    End Sub

End Class
