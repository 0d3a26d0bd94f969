''' <summary>
''' Writes a Guid into one ID member of a Last through 88 classes, LastIdSlot01 to LastIdSlot88,
''' each with a Friend Shared Store that does a single assignment with no check of either argument.
''' The classes keep no state, so slots can be called in any order and repeatedly, and the member
''' ends up holding whatever the last Store call for that slot passed in. Each class body alone
''' fixes which member its number writes, so a caller choosing slots by number depends on that
''' numbering staying put. Nothing here reads the IDs back.
''' </summary>
Friend NotInheritable Class LastIdSlot01
    Friend Shared Sub Store(l As Last, id As Guid)
        ' The Guid is assigned as given; an ID already in CLbID is replaced without being returned
        ' or compared.
        l.CLbID = id
    End Sub
End Class
''' <summary>
''' LastIdSlot01 to LastIdSlot04 write members starting with C, while slots 05 onward write members
''' starting with D; the prefix is only part of the name and changes nothing in how Store works.
''' </summary>
Friend NotInheritable Class LastIdSlot02
    Friend Shared Sub Store(l As Last, id As Guid)
        l.CLtID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot03
    Friend Shared Sub Store(l As Last, id As Guid)
        l.CDpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot04
    Friend Shared Sub Store(l As Last, id As Guid)
        l.CHpID = id
    End Sub
End Class
''' <summary>
''' Slots 05 and 06 differ only by m and l in the member name; picking the wrong number writes the
''' ID into the other member with no error.
''' </summary>
Friend NotInheritable Class LastIdSlot05
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DHmHfID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot06
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DHlHfID = id
    End Sub
End Class
''' <summary>
''' Slots 07 to 19 each write a single standalone member rather than one of the grouped series that
''' follows.
''' </summary>
Friend NotInheritable Class LastIdSlot07
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DHeelHeightID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot08
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DHeelSeatlengthID = id
    End Sub
End Class
''' <summary>
''' DMmMmcID and DMlMlcID again pair by m and l, so slot 09 and slot 10 must not be swapped when
''' callers are wired up.
''' </summary>
Friend NotInheritable Class LastIdSlot09
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DMmMmcID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot10
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DMlMlcID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot11
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DBallWidthID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot12
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DToeSpringID = id
    End Sub
End Class
''' <summary>
''' Slots 13 to 16 cover X and Y for two corner members; each Y slot follows its X slot, so 13 and
''' 14 belong together, as do 15 and 16.
''' </summary>
Friend NotInheritable Class LastIdSlot13
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DTmxyCornerXID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot14
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DTmxyCornerYID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot15
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DTlxyCornerXID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot16
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DTlxyCornerYID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot17
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DThongGrooveWidthID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot18
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DFrontalDistanceFromCentralAxisID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot19
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DSagittalDistanceFromMPJ1SID = id
    End Sub
End Class
''' <summary>
''' Slots 20 to 69 form ten groups of five with suffixes CPp, CPa, 1, 2 and 3 in that order; for
''' example slot 22 is the group starting at 20 plus two, which lands on DCHMxy1ID.
''' </summary>
Friend NotInheritable Class LastIdSlot20
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHMxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot21
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHMxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot22
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHMxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot23
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHMxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot24
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHMxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot25
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHlxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot26
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHlxyCPaID = id
    End Sub
End Class
''' <summary>
''' VB names are case-insensitive, so DCHlxy and DCHLxy in this group bind to Last's members however
''' Last cases them; the group still runs CPp, CPa, 1, 2, 3 over slots 25 to 29.
''' </summary>
Friend NotInheritable Class LastIdSlot27
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHLxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot28
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHLxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot29
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCHLxy3ID = id
    End Sub
End Class
''' <summary>
''' Slots 30 to 49 repeat the five-member pattern for DCAmp, DCAma, DCAlp and DCAla, starting at 30,
''' 35, 40 and 45.
''' </summary>
Friend NotInheritable Class LastIdSlot30
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmpxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot31
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmpxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot32
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmpxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot33
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmpxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot34
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmpxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot35
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmaxyCPpID = id
    End Sub
End Class
''' <summary>
''' DCAmaxyCpaID has a lowercase pa unlike the CPa names around it; because VB matches names without
''' regard to case, it binds to Last's member whichever way Last cases it.
''' </summary>
Friend NotInheritable Class LastIdSlot36
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmaxyCpaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot37
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmaxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot38
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmaxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot39
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAmaxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot40
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlpxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot41
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlpxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot42
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlpxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot43
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlpxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot44
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlpxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot45
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlaxyCPpID = id
    End Sub
End Class
''' <summary>
''' The same mixed casing appears in DCAlaxyCpaID, with the same effect on binding.
''' </summary>
Friend NotInheritable Class LastIdSlot46
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlaxyCpaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot47
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlaxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot48
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlaxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot49
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCAlaxy3ID = id
    End Sub
End Class
''' <summary>
''' Slots 50 to 69 apply the pattern to DCTmxy, DCTlxy, DCTmaxy and DCTlaxy, starting at 50, 55, 60
''' and 65; slot 63, for instance, is 60 plus three and writes the 2 member, DCTmaxy2ID.
''' </summary>
Friend NotInheritable Class LastIdSlot50
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot51
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot52
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot53
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot54
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot55
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot56
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot57
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot58
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot59
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot60
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmaxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot61
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmaxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot62
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmaxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot63
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmaxy2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot64
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTmaxy3ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot65
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlaxyCPpID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot66
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlaxyCPaID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot67
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlaxy1ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot68
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlaxy2ID = id
    End Sub
End Class
''' <summary>
''' Slot 69 ends the grouped range; from slot 70 the members are single names again.
''' </summary>
Friend NotInheritable Class LastIdSlot69
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCTlaxy3ID = id
    End Sub
End Class
''' <summary>
''' Slots 70 to 83 come in m and l pairs, with the m member first in each pair except 76 and 77.
''' </summary>
Friend NotInheritable Class LastIdSlot70
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAMm2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot71
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAMl2ID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot72
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DATmEndID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot73
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DATlEndID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot74
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DATmID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot75
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DATlID = id
    End Sub
End Class
''' <summary>
''' Here the order flips: slot 76 writes DAQlID and slot 77 DAQmID, so counting by position within
''' the pairs gives the wrong member for these two.
''' </summary>
Friend NotInheritable Class LastIdSlot76
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAQlID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot77
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAQmID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot78
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAHmID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot79
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAHlID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot80
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAImID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot81
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAIlID = id
    End Sub
End Class
''' <summary>
''' DAMmID and DAMlID at 82 and 83 are different members from DAMm2ID and DAMl2ID at 70 and 71; the
''' trailing 2 is the only difference in name.
''' </summary>
Friend NotInheritable Class LastIdSlot82
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAMmID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot83
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DAMlID = id
    End Sub
End Class
''' <summary>
''' Slots 84 to 86 write three members sharing the DCLTW prefix and ending in RadID.
''' </summary>
Friend NotInheritable Class LastIdSlot84
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCLTWPointedToeRadID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot85
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCLTWSquareToeMedialRadID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot86
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DCLTWSquareToeLateralRadID = id
    End Sub
End Class
''' <summary>
''' Slots 87 and 88 write the CornerFilletRad members that share the DTmxyCorner and DTlxyCorner
''' prefixes with slots 13 to 16; they are separate members, so storing at 13 leaves 87 untouched.
''' </summary>
Friend NotInheritable Class LastIdSlot87
    Friend Shared Sub Store(l As Last, id As Guid)
        l.DTmxyCornerFilletRadID = id
    End Sub
End Class
Friend NotInheritable Class LastIdSlot88
    Friend Shared Sub Store(l As Last, id As Guid)
        ' Slot 88 is the last slot; like the others it stores the Guid directly and returns
        ' nothing to the caller.
        l.DTlxyCornerFilletRadID = id
    End Sub
End Class
