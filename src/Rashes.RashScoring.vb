' Ranks stored illnesses against the rash findings ticked on the form and lists each one with a
' score. The click handler first turns ticked boxes into lower-case search phrases in two 1-based
' lists: gtemparray1 for symptoms and lesion types, and temparrayinquiry for sites and colours.
' Each list ends at its first empty entry. It then scans every illness pattern that mentions
' "rash" or "derm", counts phrase hits, and records each matching illness in the parallel arrays
' saveitpat, saveitmatches and saveitprob. Later passes add bonuses to saveitprob from the patient
' checkboxes, from fixed illness-name lists and from fields of each illness record, and the
' results are then written to List1.
#Region "Imports"
Imports System.Drawing
Imports System.Windows.Forms
#End Region

Partial Friend Class Rashes
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs the whole search on each click. The shared result and phrase arrays are cleared first,
	''' so nothing from an earlier click carries into this one.
	''' </summary>
	Private Sub OLE1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OLE1.Click
        Dim gk As Short
        Dim gj As Short
        Dim gi As String
        Dim gf As Boolean
        Dim ge, gd As Short
        Dim gg As Short
        Dim gh As Short
        Dim ex As Short
        Dim o, e As String
        Dim do_Renamed, by, as_Renamed, t As String
        ' The trial check comes before the wait cursor is set, so leaving here needs no cursor
        ' reset.
        If gtrialversiononly Then
            MsgBox("Trial version does not support this function")
            Exit Sub
        End If

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Array.Clear sets the string arrays to Nothing, which VB's = and <> treat as equal to "",
        ' and sets the numeric arrays to 0. Every Do While loop below relies on this to find the
        ' end of its list.
        Array.Clear(saveitpat, 0, saveitpat.Length)
        Array.Clear(saveitprob, 0, saveitprob.Length)
        Array.Clear(saveitmatches, 0, saveitmatches.Length)
        Array.Clear(temparrayinquiry, 0, temparrayinquiry.Length)
        Array.Clear(gtemparray1, 0, gtemparray1.Length)

        ' gk is the next free slot, and index 0 stays unused, so the first phrase goes in slot 1.
        ' Phrases must be lower case because they are searched for with InStr in a pattern that
        ' has been passed through LCase.
        gk = 1
        'GET COMPLAINT
        If malaise.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Each phrase is a substring to look for, not a whole word. For example, "macul" below
            ' is found in both "macule" and "macular".
            gtemparray1(gk) = "feeling unwell"
            gk = gk + 1
        End If

        If jointpain.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "joint pain"
            gk = gk + 1
        End If

        If fever.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "fever"
            gk = gk + 1
        End If

        If itching.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "itch"
            gk = gk + 1
        End If

        If spreadtrunktohead.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin rash spreads from trunk to head"
            gk = gk + 1
        End If

        If spreadingheadtotrunk.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin rash spreads from head to trunk"
            gk = gk + 1
        End If

        If macules.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "macul"
            gk = gk + 1
        End If

        If papules.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "papul"
            gk = gk + 1
        End If

        If vesicles.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "vesicle"
            gk = gk + 1
        End If

        If blisters.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "blister"
            gk = gk + 1
        End If

        If pustules.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "pustule"
            gk = gk + 1
        End If

        ' Some boxes add more than one phrase, and each phrase found in a pattern counts
        ' separately. Ticking acne can therefore add 2 to an illness whose pattern holds both
        ' "acne" and "pimple".
        If acne.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "acne"
            gk = gk + 1
            gtemparray1(gk) = "pimple"
            gk = gk + 1
        End If


        If yellownose.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "yellow scabby sores around the mouth and nose"
            gk = gk + 1
        End If

        If petechiae.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "petechi"
            gk = gk + 1
        End If

        If enlarging.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "enlarging skin lesion"
            gk = gk + 1
        End If


        If bullseye.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "bull's-eye skin lesion"
            gk = gk + 1
        End If

        If nodes.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "node"
            gk = gk + 1
            gtemparray1(gk) = "gland"
            gk = gk + 1
        End If

        If blanches.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "rash blanches on pressure"
            gk = gk + 1
        End If

        If bullae.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "bulla"
            gk = gk + 1
        End If

        If wart.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "wart"
            gk = gk + 1
        End If

        If ulcer.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "ulcer"
            gk = gk + 1
        End If


        ' Ticking either colour box adds the same pair of phrases. Ticking both still adds them
        ' only once, since the two tests are joined in a single condition.
        If redpurple.CheckState = System.Windows.Forms.CheckState.Checked Or blackdark.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "purplish-red skin"
            gk = gk + 1
            gtemparray1(gk) = "dark red rash"
            gk = gk + 1
        End If

        If rashclearing.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin rash spreads from hairline downward clearing as it spreads"
            gk = gk + 1
        End If

        If pinkspots.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "pink spots"
            gk = gk + 1
        End If

        If linear.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin lesions in linear form"
            gk = gk + 1
        End If

        If elevated.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "elevated skin lesion"
            gk = gk + 1
        End If


        'THE LESIONS
        If skinchanges.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin changes"
            gk = gk + 1
        End If


        If lumps.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin lump/s or skin nodule/s"
            gk = gk + 1
        End If

        If maculopapular.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "maculopap"
            gk = gk + 1
        End If

        If papulopustular.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "papulopust"
            gk = gk + 1
        End If

        If scales.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin scal"
            gk = gk + 1
        End If


        If peeling.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin peel"
            gk = gk + 1
        End If

        If papulovesicular.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "papulovesi"
            gk = gk + 1
        End If

        If weals.CheckState = System.Windows.Forms.CheckState.Checked Then
            gtemparray1(gk) = "skin we"
            gk = gk + 1
        End If


        'WHERE IS THE RASH
        gk = 1
        ' The list index restarts at 1 because sites and colours go into a second list,
        ' temparrayinquiry, which is counted separately from gtemparray1 below.
        If widespread.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "widespread"
            gk = gk + 1
        End If

        If face.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "face"
            gk = gk + 1
            temparrayinquiry(gk) = "facial"
            gk = gk + 1
        End If

        If shoulders.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "shoulder"
            gk = gk + 1
        End If

        If soles.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "sole"
            gk = gk + 1
        End If

        If palms.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "palm"
            gk = gk + 1
        End If

        If knee.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "knee"
            gk = gk + 1
        End If


        If hands.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "hand"
            gk = gk + 1
        End If

        ' The foot box adds four phrases, so a pattern naming both "foot" and "ankle" scores 2
        ' from this one box.
        If foot.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "foot"
            gk = gk + 1
            temparrayinquiry(gk) = "feet"
            gk = gk + 1
            temparrayinquiry(gk) = "toe"
            gk = gk + 1
            temparrayinquiry(gk) = "ankle"
            gk = gk + 1
        End If


        If legs.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "leg"
            gk = gk + 1
        End If

        If thighs.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "thigh"
            gk = gk + 1
        End If

        If genitals.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "genital"
            gk = gk + 1
            temparrayinquiry(gk) = "penis"
            gk = gk + 1
            temparrayinquiry(gk) = "testi"
            gk = gk + 1
            temparrayinquiry(gk) = "teste"
            gk = gk + 1
            temparrayinquiry(gk) = "scrot"
            gk = gk + 1
            temparrayinquiry(gk) = "vulva"
            gk = gk + 1
            temparrayinquiry(gk) = "vagina"
            gk = gk + 1
            temparrayinquiry(gk) = "labia"
            gk = gk + 1
        End If

        If arms.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "arm"
            gk = gk + 1
        End If

        If crackedskin.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "cracked skin"
            gk = gk + 1
        End If

        If skinflaking.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "skin flaking"
            gk = gk + 1
        End If

        If dryskin.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "dry skin"
            gk = gk + 1
        End If

        If spots.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "spot"
            gk = gk + 1
        End If

        If ears.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "ear"
            gk = gk + 1
        End If

        If scalp.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "scalp"
            gk = gk + 1
        End If

        If neck.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "neck"
            gk = gk + 1
        End If

        If abdomen.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "abdom"
            gk = gk + 1
        End If

        If chest.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "chest"
            gk = gk + 1
        End If


        If breast.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "breast"
            gk = gk + 1
        End If

        If toes.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "toe"
            gk = gk + 1
        End If

        If joints.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "joint"
            gk = gk + 1
        End If

        If fingers.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "finger"
            gk = gk + 1
        End If

        If knuckles.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "knuckle"
            gk = gk + 1
        End If

        If buttocks.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "buttock"
            gk = gk + 1
        End If


        If tongue.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "tongue"
            gk = gk + 1
        End If

        If mouth.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "mouth"
            gk = gk + 1
            temparrayinquiry(gk) = "oral"
            gk = gk + 1
            temparrayinquiry(gk) = "lips"
            gk = gk + 1
            temparrayinquiry(gk) = "gums"
            gk = gk + 1
        End If

        If tongue.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "white"
            gk = gk + 1
        End If

        If whitepatch.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "white"
            gk = gk + 1
        End If

        If redpurple.CheckState = System.Windows.Forms.CheckState.Checked Or blackdark.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "purplish"
            gk = gk + 1
            temparrayinquiry(gk) = "purple"
            gk = gk + 1
            temparrayinquiry(gk) = "brown"
            gk = gk + 1
            temparrayinquiry(gk) = "dark red"
            gk = gk + 1
            temparrayinquiry(gk) = "black"
            gk = gk + 1
        End If

        If plaques.CheckState = System.Windows.Forms.CheckState.Checked Then
            temparrayinquiry(gk) = "plaque"
            gk = gk + 1
        End If


        ' gj is the next free slot in the result arrays. gk walks illness, gxlatedpattern and
        ' elements, which are read in step at the same index, and the walk ends at the first empty
        ' illness name.
        gj = 1
        gk = 1
        Do While illness(gk) <> ""
            gi = gxlatedpattern(gk)
            gi = LCase(gi)
            ' Only patterns that mention "rash" or "derm" are considered. Any other illness is
            ' skipped and never reaches the list, whatever boxes are ticked.
            gh = InStr(gi, "rash")
            If gh = 0 Then gh = InStr(gi, "derm")

            If gh > 0 Then
                ' The loop below reads the comma-separated pieces from word, 1-based and ending at
                ' an empty entry. gf records whether any piece looked skin-related, and ge holds
                ' the hit count for this illness.
                ParseUsingComma(gi)
                gg = 1
                gf = False
                ge = 0
                Do While word(gg) <> ""
                    ' Each later InStr test runs only while gh is still 0, so the chain stops at
                    ' the first stem found. gh > 0 after the chain means the piece names a skin
                    ' finding.
                    gh = InStr(word(gg), "rash")
                    If gh = 0 Then gh = InStr(word(gg), "derm")
                    If gh = 0 Then gh = InStr(word(gg), "acne")
                    If gh = 0 Then gh = InStr(word(gg), "eruptio")
                    If gh = 0 Then gh = InStr(word(gg), "skin")
                    If gh = 0 Then gh = InStr(word(gg), "blister")
                    If gh = 0 Then gh = InStr(word(gg), "ulcer")
                    If gh = 0 Then gh = InStr(word(gg), "papule")
                    If gh = 0 Then gh = InStr(word(gg), "macule")
                    If gh = 0 Then gh = InStr(word(gg), "vesic")
                    If gh = 0 Then gh = InStr(word(gg), "pustule")
                    If gh = 0 Then gh = InStr(word(gg), "lesion")
                    If gh = 0 Then gh = InStr(word(gg), "petechi")
                    If gh = 0 Then gh = InStr(word(gg), "patch")
                    If gh = 0 Then gh = InStr(word(gg), "lesion")
                    If gh = 0 Then gh = InStr(word(gg), "blemish")

                    If gh > 0 Then
                        gf = True
                        ' ge is reset for each skin-related piece, and the site count searches the
                        ' whole pattern gi rather than the piece. Several skin pieces therefore
                        ' give the same site count once, not a multiple. For example, with face
                        ' ticked ("face" and "facial") and the pattern "itchy rash on face, red
                        ' patches", both pieces qualify, and ge ends at 1, not 2.
                        ge = 0
                        gd = 1
                        ' Repeated phrases count each time. The site list holds "toe" twice when
                        ' both the foot and toes boxes are ticked, so a pattern containing "toe"
                        ' gains 2 from it.
                        Do While temparrayinquiry(gd) <> ""
                            gh = InStr(gi, temparrayinquiry(gd))
                            If gh > 0 Then ge = ge + 1
                            gd = gd + 1
                        Loop
                    End If

                    gg = gg + 1
                Loop

                ' The symptom list is counted only once, after all pieces, and only if some piece
                ' was skin-related. Its hits add to the site count left in ge. Continuing the
                ' example above, ticking itching adds "itch", which is found in "itchy", so ge
                ' becomes 2.
                If gf Then
                    gg = 1
                    Do While gtemparray1(gg) <> ""
                        gh = InStr(gi, gtemparray1(gg))
                        If gh > 0 Then ge = ge + 1
                        gg = gg + 1
                    Loop
                End If

                ' An illness is kept only if it has at least one hit. saveitmatches keeps this raw
                ' count, while saveitprob starts from the same count and gathers all the later
                ' bonuses.
                If ge > 0 Then 'match
                    ' saveitpat stores the illness index, which is always at least 1, so a 0 entry
                    ' can mark the end of the result list.
                    saveitpat(gj) = gk
                    saveitmatches(gj) = ge
                    saveitprob(gj) = ge
                    gj = gj + 1
                End If
            End If


            gk = gk + 1
        Loop
        ' gsavea1ptr is one past the last stored result, so three matching illnesses leave it at
        ' 4.
        gsavea1ptr = gj

        ' When nothing matched, slot 1 is still 0 from the clear above. The cursor is restored
        ' before leaving because it was set to wait earlier.
        If saveitpat(1) = 0 Then
            MsgBox("No information")
            Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        gk = 1
        Do While saveitpat(gk) <> 0
            ex = 0
            ' Fields are read by code from the illness's elements record. The child bonus is at
            ' most 1, however many of the five tested values match, and it is given only when the
            ' child box is ticked.
            temp1 = GetFieldFromMain(elements(saveitpat(gk)), "59")
            do_Renamed = GetFieldFromMain(elements(saveitpat(gk)), "50")
            by = GetFieldFromMain(elements(saveitpat(gk)), "51")
            as_Renamed = GetFieldFromMain(elements(saveitpat(gk)), "50")
            t = GetFieldFromMain(elements(saveitpat(gk)), "51")

            If (temp1 = "Y" Or do_Renamed = "b" Or by = "c" Or as_Renamed = "b" Or t = "c") AndAlso child.CheckState = System.Windows.Forms.CheckState.Checked Then
                saveitprob(gk) = saveitprob(gk) + 1
            End If

            ' Each of the markers ".P", ".E" and ".L" in this field adds 1 when its matching box
            ' (pregnant, elderly or adolescent) is ticked. One illness can therefore gain up to 3
            ' here.
            temp1 = GetFieldFromMain(elements(saveitpat(gk)), "20")
            If temp1 <> "" Then
                gh = InStr(temp1, ".P")
                If gh > 0 And pregnant.CheckState = System.Windows.Forms.CheckState.Checked Then saveitprob(gk) = saveitprob(gk) + 1
                gh = InStr(temp1, ".E")
                If gh > 0 And elderly.CheckState = System.Windows.Forms.CheckState.Checked Then saveitprob(gk) = saveitprob(gk) + 1
                gh = InStr(temp1, ".L")
                If gh > 0 And adolescent.CheckState = System.Windows.Forms.CheckState.Checked Then saveitprob(gk) = saveitprob(gk) + 1
            End If
            gk = gk + 1
        Loop

        'WIDESPREAD
        If widespread.CheckState = System.Windows.Forms.CheckState.Checked Then
            gk = 1
            Do While saveitpat(gk) <> 0
                ' These bonus passes compare the translated illness name, lower-cased, against
                ' fixed names. A name must match exactly, so a translation that differs in
                ' spelling or adds words gets no bonus.
                Dim gl As String = LCase(TranslateDescription(illness(saveitpat(gk))))
                If gl = "chickenpox" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "dermatitis herpetiformis" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "eczema" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "rubella" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "porphyria cutanea tarda" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "psoriasis" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "scalded skin syndrome" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "tinea versicolour" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "urticaria" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "vitamin a deficiency" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "vitiligo" Then saveitprob(gk) = saveitprob(gk) + 1
                If gl = "viral illness" Then saveitprob(gk) = saveitprob(gk) + 1
                gk = gk + 1
            Loop
        End If

        'WHITE PATCH
        If whitepatch.CheckState = System.Windows.Forms.CheckState.Checked Then
            gk = 1
            Do While saveitpat(gk) <> 0
                Dim gm As String = LCase(TranslateDescription(illness(saveitpat(gk))))
                If gm = "vitiligo" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "halo naevus" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "tinea versicolour" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "tinea versicolor" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "lichen sclerotis" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "atrophicus" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "morphea" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "morphoea" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "leprosy" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "raynaud's disease" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "raynaud's phenomenon" Then saveitprob(gk) = saveitprob(gk) + 1
                If gm = "post-inflammatory effect" Then saveitprob(gk) = saveitprob(gk) + 1
                gk = gk + 1
            Loop
        End If

        'BLISTER
        If blisters.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The fixed-name passes add up. With widespread and blisters both ticked, an illness
            ' named chickenpox gains 1 from each pass.
            gk = 1
            Do While saveitpat(gk) <> 0
                Dim gn As String = LCase(TranslateDescription(illness(saveitpat(gk))))
                If gn = "chickenpox" Then saveitprob(gk) = saveitprob(gk) + 1
                If gn = "eczema" Then saveitprob(gk) = saveitprob(gk) + 1
                If gn = "herpes simplex" Then saveitprob(gk) = saveitprob(gk) + 1
                If gn = "impetigo" Then saveitprob(gk) = saveitprob(gk) + 1
                If gn = "pustular psoriasis" Then saveitprob(gk) = saveitprob(gk) + 1
                If gn = "necrotizing fasciitis" Then saveitprob(gk) = saveitprob(gk) + 1
                gk = gk + 1
            Loop
        End If

        'GET COMMON PROB
        gk = 1
        Do While saveitpat(gk) <> 0
            ' Every result starts with a bonus of 5, which is lowered by the code letter in field
            ' "22": R gives 4, V gives 3, E gives 2, X gives 1 and W gives 0. An empty or any
            ' other value keeps 5, so an illness coded W needs five more hits to tie with one
            ' whose field is empty.
            ex = 5
            temp1 = GetFieldFromMain(elements(saveitpat(gk)), "22")
            If temp1 = "R" Then ex = ex - 1
            If temp1 = "V" Then ex = ex - 2
            If temp1 = "E" Then ex = ex - 3
            If temp1 = "X" Then ex = ex - 4
            If temp1 = "W" Then ex = ex - 5
            ' saveitprob now holds hits plus the child, life-stage and name bonuses plus this
            ' value. For example, 2 hits, one name bonus and code V give 2 + 1 + 3 = 6.
            saveitprob(gk) = saveitprob(gk) + ex
            gk = gk + 1
        Loop

        ' SortShortList is called only after every bonus pass, once the totals in saveitprob are
        ' final.
        SortShortList()
        List1.Items.Clear()
        gk = 1
        ' One line is written per result, in the order saveitpat holds after SortShortList, up to
        ' the first 0 entry.
        Do While saveitpat(gk) <> 0
            o = illness(saveitpat(gk))
            o = TranslateDescription(o)
            ' Str puts a leading space before a non-negative number, so a score of 7 is shown as "
            ' 7 " followed by the translated illness name.
            e = Str(saveitprob(gk)) + " " + o
            List1.Items.Add(e)
            gk = gk + 1
        Loop
        ' The cursor goes back to normal only here, at the end of the full pass, so it stays as
        ' the wait cursor while the list is built.
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub
End Class
