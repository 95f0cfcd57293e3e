' Decides whether a block of free text mentions a user-entered reference term and reports the
' answer through the shared flag greferenceexists instead of a return value. Inputs come from the
' shared variables gtexttoscanforreference, greferenceterm and gentryfrom, and the code changes
' them: it uppercases both texts in place and clears gentryfrom. When gentryfrom is "Analysis 1",
' fixed body-system categories are expanded into keyword lists first, then an "X AND Y" pair and
' any term containing BRAIN are checked. Every call then splits the term on " OR " or commas into
' up to six pieces, tests each piece and the whole term, and as a last step falls back to a
' synonym table for single terms. Callers must set the three variables before calling and read
' greferenceexists afterwards.
Partial Module MainModule1
    ''' <summary>
    ''' Every path ends either at an Exit Function just after greferenceexists is set to True, or by
    ''' falling through to LBExit, so the flag alone carries the result; the function's own return
    ''' value is never assigned. The checks run from most specific to most general, and the first
    ''' hit stops the search. The only exceptions are a few branches that set the flag without
    ''' exiting and simply run on to the end.
    ''' </summary>
    Function CheckfIfReferenceExists()

        ' Any runtime error jumps straight to LBExit, which leaves greferenceexists at whatever it
        ' held at that moment. That is False unless a match had already been recorded.
        On Error GoTo LBExit

        ' Cleared before the first early exit so that a True left over from an earlier call can
        ' never be reported for this one.
        greferenceexists = False

        ' VB compares Nothing equal to "", so a missing or empty text or term ends the call here
        ' with the flag still False. Both sides of Or are evaluated, which is harmless here.
        If gtexttoscanforreference = "" Or greferenceterm = "" Then Exit Function

        ' void1 and void2 hold InStr positions: 0 means not found, and any positive value is the
        ' 1-based start of the match.
        Dim void1 As Integer
        Dim void2 As Integer
        Dim ind As Integer
        ' c1 counts the pieces produced by the " OR " and comma splitting loops further down. It
        ' stays 1 when no split happened.
        Dim c1 As Integer
        Dim c2 As Integer

        ' Both strings are uppercased in place, so every keyword below is written in capitals and
        ' the matching ignores letter case. Callers will see the uppercased values in the shared
        ' variables after the call.
        greferenceterm = UCase(greferenceterm)
        gtexttoscanforreference = UCase(gtexttoscanforreference)

        'find out if the reference entered by the user exists. This considers "and" as well as "or"

        Dim e1 As String
        ' e1 to e6 hold the pieces of the reference term after it is split on " AND ", " OR " or
        ' commas. Pieces that are never filled stay empty and are skipped by the single-piece
        ' tests near the end.
        Dim e2 As String
        Dim e3 As String
        Dim e4 As String
        Dim e5 As String
        Dim e6 As String

        ' This category expansion runs only when the caller has set gentryfrom to exactly
        ' "Analysis 1".
        If gentryfrom = "Analysis 1" Then

            ' Clearing the marker makes it one-shot: a later call skips this whole block unless
            ' the caller sets gentryfrom again.
            gentryfrom = ""

            ' The whole uppercased term must equal one of the Case labels. Only the first Case
            ' whose label matches runs. If none of that Case's keywords is found, control leaves
            ' the Select and carries on to the AND, BRAIN and OR checks rather than stopping.
            Select Case UCase(greferenceterm)

                'check for Immune system terms

                Case "AUTOIMMUNE", "IMMUNE"

                    ' Each keyword is a plain substring test against the whole text, so stems
                    ' reach related words: LYMPH matches LYMPHOMA and LYMPHATIC, and TONSIL
                    ' matches TONSILLITIS. The keywords are tried in the written order and the
                    ' first hit exits.
                    void1 = InStr(gtexttoscanforreference, "IMMUNE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "AIDS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "HIV")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TUMOUR")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TUMOR")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "LYMPH")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "SPLEEN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TONSIL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "ADENOID")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "THYMUS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "MARROW")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Both spellings are listed as stems: ANEMI and ANAEMI, HAEMO and HEMO. A text
                ' saying "HAEMOGLOBIN LOW" therefore matches through HAEMO.
                Case "BLOOD"

                    void1 = InStr(gtexttoscanforreference, "BLOOD")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PLATELET")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    void1 = InStr(gtexttoscanforreference, "ANEMI")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "ANAEMI")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "WHITE CELL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "HAEMO")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "HEMO")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Any of the three labels leads to the same growth-related keyword list, so a term
                ' of TUMOR also matches a text that only says LUMP.
                Case "CANCER", "TUMOR", "TUMOUR"

                    void1 = InStr(gtexttoscanforreference, "CANCER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "MASS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "LUMP")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TUMOUR")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TUMOR")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "GROWTH")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' The gland names are tested after the generic stem GLAND, and DIABET covers
                ' DIABETES as well as DIABETIC.
                Case "ENDOCRINE"

                    void1 = InStr(gtexttoscanforreference, "GLAND")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "ADRENAL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    void1 = InStr(gtexttoscanforreference, "HYPOTHALAMUS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PANCREAS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PARATHYROID")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PINEAL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PITUITARY")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "THYROID")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    void1 = InStr(gtexttoscanforreference, "DIABET")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Only the exact term "EYE AND VISION" reaches this list. Because it contains "
                ' AND ", it would also be split into EYE and VISION further down if none of these
                ' keywords hits.
                Case "EYE AND VISION"

                    void1 = InStr(gtexttoscanforreference, "CORNEA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "EYE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PUPIL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "RETINA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "VISION")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "VISUAL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                ' Three labels share one short list. PULMON is a stem that covers both PULMONARY
                ' and PULMONIC, and BREATH covers BREATHING and BREATHLESS.
                Case "CHEST", "PULMONARY", "LUNG"


                    void1 = InStr(gtexttoscanforreference, "LUNG")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PULMON")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "BREATH")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' BLOOD appears here as well as in the BLOOD case, so a text that only mentions
                ' blood pressure satisfies a HEART or CARDIOVASCULAR term. ECG and EKG are both
                ' accepted.
                Case "HEART", "CARDIOVASCULAR"

                    void1 = InStr(gtexttoscanforreference, "HEART")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "CARDIO")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "CARDIA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "AORTA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PULSE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "BLOOD")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "ECG")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "EKG")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                ' OVARY and OVARIES are tested separately because neither is a substring of the
                ' other.
                Case "FEMALE REPRODUCTIVE"

                    void1 = InStr(gtexttoscanforreference, "OVARY")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "OVARIES")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "UTERUS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "VULVA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "VAGINA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Infection is inferred from symptom words. TEMPERAT matches TEMPERATURE, and
                ' CHILL matches CHILLS and CHILLY.
                Case "INFECTION"

                    void1 = InStr(gtexttoscanforreference, "FEVER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TEMPERAT")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "COUGH")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PHLEGM")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "SPUTUM")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "CHILL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' URIN is a stem that catches URINE, URINARY and URINATION in addition to the
                ' organ names.
                Case "KIDNEY"

                    void1 = InStr(gtexttoscanforreference, "KIDNEY")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "RENAL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    void1 = InStr(gtexttoscanforreference, "URIN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' PHLEGM appears in this list as well as in the INFECTION list, so the same text
                ' word can satisfy either category.
                Case "LYMPHATIC"

                    void1 = InStr(gtexttoscanforreference, "SPLEEN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "LYMPH")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TONSIL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PHLEGM")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "THYMUS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                ' INTESTIN covers INTESTINE and INTESTINAL. "WEIGHT LOSS" must appear with exactly
                ' one space between the words.
                Case "MALABSORPTION", "PULMONARY"

                    void1 = InStr(gtexttoscanforreference, "INTESTIN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "MALABSORP")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "WEIGHT LOSS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Liver and gland stems are tried in order, and the first substring found ends the
                ' call.
                Case "METABOLISM", "METABOLIC"

                    void1 = InStr(gtexttoscanforreference, "METALBOLI")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "LIVER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "HEPAT")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PARALYS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PANCREAS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "THYROID")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "HYPOTHALAM")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                ' These stems catch word families: NERV matches NERVE and NERVOUS, TINGL matches
                ' TINGLING, and NUMBNE matches NUMBNESS.
                Case "NEUROLOGICAL"

                    void1 = InStr(gtexttoscanforreference, "NERV")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TINGL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    void1 = InStr(gtexttoscanforreference, "PERIPHER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "PARALYS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "SENSAT")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "NUMBNE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Bone and connective-tissue words are accepted alike, so a text mentioning only a
                ' LIGAMENT tear satisfies SKELETAL.
                Case "SKELETAL"

                    void1 = InStr(gtexttoscanforreference, "BONE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "FRACTURE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "SKELET")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "TENDON")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "CARTILAGE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    void1 = InStr(gtexttoscanforreference, "LIGAMENT")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                ' Any mention of VITAMIN is enough. The word DEFICIENCY itself is not required in
                ' the text.
                Case "VITAMIN DEFICIENCY"

                    void1 = InStr(gtexttoscanforreference, "VITAMIN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

            End Select

            ' The term is split at the first " AND ". For "HEART AND LUNG", void1 = 6, so e1 =
            ' Mid(term, 1, 5) = "HEART" and e2 = Mid(term, 11, 350) = "LUNG". A term with no " AND
            ' " skips this block.
            void1 = InStr(greferenceterm, " AND ")

            If void1 > 0 Then

                e1 = Mid(greferenceterm, 1, void1 - 1)
                e2 = Mid(greferenceterm, void1 + 5, 350)

                ' Trimming removes spaces left by doubled spacing, such as "HEART  AND LUNG", so
                ' the halves are searched without stray blanks.
                e1 = Trim(e1)
                e2 = Trim(e2)

                void1 = InStr(gtexttoscanforreference, e1)
                void2 = InStr(gtexttoscanforreference, e2)

                ' Both halves must appear somewhere in the text, in any order. If either is
                ' missing, e1 and e2 still hold the halves. When no OR or comma split later
                ' replaces them, the single-piece tests near the end then accept either half on
                ' its own.
                If void1 > 0 And void2 > 0 Then

                    'e1 and e2 exist.
                    greferenceexists = True

                    Exit Function

                End If

            End If

            'we want such precise terms in next phrase as we don't want Neurological reference to be found in every vomitting etc

            void1 = InStr(greferenceterm, "BRAIN")

            ' This block runs for any term that contains BRAIN anywhere, for example "BRAIN
            ' INJURY". Each listed word is a full word or a narrow stem.
            If void1 > 0 Then

                void1 = InStr(gtexttoscanforreference, "BRAIN")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "SEIZURE")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "HEADACHE")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "EPILEP")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "MENTAL")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "CONFUS")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                void1 = InStr(gtexttoscanforreference, "DELUSION")

                If void1 > 0 Then

                    greferenceexists = True

                    Exit Function

                End If

                ' The vomiting rule counts only when VOMITING is present and ABDOM is absent.
                ' "VOMITING AND ABDOMINAL PAIN" therefore gives void1 > 0 but void2 > 0, so there
                ' is no match here.
                void1 = InStr(gtexttoscanforreference, "VOMITING") 'It is difficult to link nervous system to vomit... medical studies may show a link but I
                void2 = InStr(gtexttoscanforreference, "ABDOM")    'in my opinion a vomiting patient is better about being nursed for vomiting
                '..and is not better nursed in terms of also assuming a neurological problem

                If void1 > 0 And void2 = 0 Then

                    greferenceexists = True

                    Exit Function

                End If

            End If

        End If


        ' From here on the checks run for every caller, whatever gentryfrom held. If " OR " is
        ' absent, void1 is 0 and the loop below never runs.
        void1 = InStr(greferenceterm, " OR ")


        Dim e7 As String

        ' c1 = 1 means no OR split has happened yet. The comma check below relies on that value.
        c1 = 1

        ' Each pass cuts the newest tail at the " OR " position found in that same tail. For "A OR
        ' B OR C": pass 1 gives e1 = "A" and e2 = "B OR C"; pass 2 finds " OR " at 2 in e2, so e3
        ' = "C" and e2 = "B"; e3 holds no " OR ", so void1 = 0 and the loop ends with c1 = 3.
        Do While void1 > 0 And c1 < 7

            If c1 = 1 Then

                ' A term that starts with " OR " gives void1 = 1, so e1 = Mid(term, 1, 0) = "" and
                ' that empty piece is later skipped. Mid with 3200 takes the rest of the string up
                ' to that length.
                e1 = Mid(greferenceterm, 1, void1 - 1)
                e2 = Mid(greferenceterm, void1 + 4, 3200)

            End If

            If c1 = 2 Then

                ' At this point void1 is the position found in e2 on the previous pass. The tail
                ' is taken first, because e2 is shortened on the next line and the tail must come
                ' from the unshortened string.
                e3 = Mid(e2, void1 + 4, 3200)

                e2 = Mid(e2, 1, void1 - 1)

            End If

            If c1 = 3 Then

                e4 = Mid(e3, void1 + 4, 3200)

                e3 = Mid(e3, 1, void1 - 1)

            End If

            If c1 = 4 Then

                e5 = Mid(e4, void1 + 4, 3200)

                e4 = Mid(e4, 1, void1 - 1)

            End If

            If c1 = 5 Then

                e6 = Mid(e5, void1 + 4, 3200)

                e5 = Mid(e5, 1, void1 - 1)

            End If

            ' The next search looks only in the tail just created. When it finds nothing, void1
            ' becomes 0 and the loop stops after this pass.
            If c1 = 1 Then

                void1 = InStr(e2, " OR ")

            End If

            If c1 = 2 Then

                void1 = InStr(e3, " OR ")

            End If
            If c1 = 3 Then

                void1 = InStr(e4, " OR ")

            End If

            If c1 = 4 Then

                void1 = InStr(e5, " OR ")

            End If

            ' No new search follows the c1 = 5 step, so void1 stays positive and the loop idles
            ' through c1 = 6 before stopping at 7. That caps the split at e1 to e6, and any
            ' further " OR " text stays inside e6.
            c1 = c1 + 1

        Loop

        '*******

        'Also check for commas

        If c1 = 1 Then

            ' Commas are used as separators only when no " OR " split took place (c1 is still 1).
            ' "HEART, LUNG" gives e1 = "HEART" and e2 = " LUNG".
            void1 = InStr(greferenceterm, ",")

            c1 = 1

            Do While void1 > 0 And c1 < 7

                If c1 = 1 Then

                    ' The comma itself is dropped, but the spaces around it are kept. A piece such
                    ' as " LUNG" is searched with its leading space, so it only matches where a
                    ' space comes before the word in the text.
                    e1 = Mid(greferenceterm, 1, void1 - 1)
                    e2 = Mid(greferenceterm, void1 + 1, 3200)

                End If

                If c1 = 2 Then

                    e3 = Mid(e2, void1 + 1, 3200)

                    e2 = Mid(e2, 1, void1 - 1)

                End If

                If c1 = 3 Then

                    e4 = Mid(e3, void1 + 1, 3200)

                    e3 = Mid(e3, 1, void1 - 1)

                End If

                If c1 = 4 Then

                    e5 = Mid(e4, void1 + 1, 3200)

                    e4 = Mid(e4, 1, void1 - 1)

                End If

                If c1 = 5 Then

                    e6 = Mid(e5, void1 + 1, 3200)

                    e5 = Mid(e5, 1, void1 - 1)

                End If

                If c1 = 1 Then

                    void1 = InStr(e2, ",")

                End If

                If c1 = 2 Then

                    void1 = InStr(e3, ",")

                End If
                If c1 = 3 Then

                    void1 = InStr(e4, ",")

                End If

                If c1 = 4 Then

                    void1 = InStr(e5, ",")

                End If

                c1 = c1 + 1

            Loop

        End If

        'End of Check for commas


        If e1 <> "" Then

            ' The pieces are tested in order e1 to e6, and the first one found anywhere in the
            ' text ends the call. The <> "" guards matter because InStr returns 1 when searching
            ' for an empty string, which would otherwise always count as a match.
            void1 = InStr(gtexttoscanforreference, e1)

            If void1 > 0 Then

                'e1 exists.
                greferenceexists = True

                Exit Function

            End If

        End If

        If e2 <> "" Then

            ' e2 holds the second piece from whichever split ran, or the second half of an " AND "
            ' term when nothing else replaced it.
            void1 = InStr(gtexttoscanforreference, e2)

            If void1 > 0 Then

                'e2 exists.
                greferenceexists = True

                Exit Function

            End If

        End If

        If e3 <> "" Then

            void1 = InStr(gtexttoscanforreference, e3)

            If void1 > 0 Then

                'e3 exists
                greferenceexists = True

                Exit Function

            End If

        End If

        If e4 <> "" Then

            void1 = InStr(gtexttoscanforreference, e4)

            If void1 > 0 Then

                'e4 exists
                greferenceexists = True

                Exit Function

            End If

        End If

        If e5 <> "" Then

            void1 = InStr(gtexttoscanforreference, e5)

            If void1 > 0 Then

                'e5 exists
                greferenceexists = True

                Exit Function

            End If

        End If

        ' After five OR or comma splits, e6 is the whole remaining tail, so it may still contain
        ' separators and is then searched as one literal string.
        If e6 <> "" Then

            void1 = InStr(gtexttoscanforreference, e6)

            If void1 > 0 Then

                'e6 exists
                greferenceexists = True

                Exit Function

            End If

        End If


        ' The complete term is searched as typed (uppercased). This catches single-word terms that
        ' were never split. It sets the flag without exiting, so the step below still sees the
        ' result.
        If greferenceterm <> "" Then

            void1 = InStr(gtexttoscanforreference, greferenceterm)

            If void1 > 0 Then

                greferenceexists = True

            End If


        End If


        If greferenceexists = False Then

            ' This synonym table is consulted only when every earlier test failed. The whole term
            ' must equal a label exactly, which is why compound forms such as "BRAIN INFLAMMATION
            ' OR BRAIN INFECTION" are listed as labels of their own.
            Select Case greferenceterm

                'Extensive checks on terms with synonyms etc. Also account for the fact that these terms may exist regardless of the case of the letters

                Case "ABDOMEN", "ABDOMINAL", "ABDOM"

                    ' Unlike the other cases, both tests here run without exiting. A hit on either
                    ' ABDOM or the substring RIB sets the flag, and control then reaches LBExit.
                    void1 = InStr(gtexttoscanforreference, "ABDOM")

                    If void1 > 0 Then

                        greferenceexists = True

                    End If

                    void1 = InStr(gtexttoscanforreference, "RIB")

                    If void1 > 0 Then

                        greferenceexists = True

                    End If

                Case "ANGER", "OUTBURSTS", "OUTBURST", "SCREAMING"

                    ' A hit exits at once, so each later "If void1 = 0" guard is reached only with
                    ' void1 still 0. The keywords are therefore tried strictly one after another:
                    ' ANGER, then ANGRY, OUTBURST and SCREAM.
                    void1 = InStr(gtexttoscanforreference, "ANGER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "ANGRY")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "OUTBURST")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SCREAM")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "ANXIETY", "NERVOUSNESS", "STRESS"

                    ' ANXIET and ANXIOUS are separate stems because neither contains the other.
                    ' AGITAT adds AGITATED and AGITATION, which are not among the labels.
                    void1 = InStr(gtexttoscanforreference, "ANXIET")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "ANXIOUS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "NERVOUS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "STRESS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "AGITAT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "AUDITORY HALLUCINATION", "AUDITORY HALLUCINATIONS"

                    ' The stem HALLUCIN needs the exact two-word phrase with a single space.
                    ' Failing that, any mention of VOICES is accepted instead.
                    void1 = InStr(gtexttoscanforreference, "AUDITORY HALLUCIN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "VOICES")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "BRAIN", "BRAIN INFLAMMATION", "BRAIN INFECTION", "BRAIN INFLAMMATION OR BRAIN INFECTION", "BRAIN INFECTION OR BRAIN INFLAMMATION"

                    ' HEAD is a stem, so it also matches HEADACHE and HEADS. Physical and
                    ' behavioural signs such as VOMIT, BEHAV and STIFF NECK then follow in order.
                    void1 = InStr(gtexttoscanforreference, "HEAD")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "CONFUS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "VOMIT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "DISORIEN")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "BEHAV")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "STIFF NECK")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "BALANCE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "HEADACHE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "CRIME", "CRIMINAL", "STEALING"

                    ' A stemmed search for STEAL covers STEALING and STEALS, and THIEF is tried
                    ' last.
                    void1 = InStr(gtexttoscanforreference, "CRIME")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "CRIMINAL")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "STEAL")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "THEFT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "BURLLRA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "THEFT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "THIEF")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "DELUSION", "DELUSIONAL", "DELUSIONS"

                    ' DELUSION as a substring covers all three labels, including DELUSIONAL and
                    ' DELUSIONS.
                    void1 = InStr(gtexttoscanforreference, "DELUSION")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                Case "DEPRESSION", "SADNESS"

                    ' "SAD " and "SAD." need a following space or full stop, so SADDLE is not
                    ' matched. SAD as the very last characters of the text, with nothing after it,
                    ' is matched by neither.
                    void1 = InStr(gtexttoscanforreference, "DEPRESS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SADNE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SAD ")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SAD.")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "UNHAPPY")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "HALLUCINATION", "HALLUCINATIONS"

                    ' HALLUCIN matches both the singular and the plural label words, as well as
                    ' HALLUCINATING.
                    void1 = InStr(gtexttoscanforreference, "HALLUCIN")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                Case "HEARING", "HEAR", "LISTENING"

                    ' The trailing space or full stop keeps "HEAR " from matching HEART or HEARD.
                    ' HEARING is tested first because it contains no such boundary.
                    void1 = InStr(gtexttoscanforreference, "HEARING")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "HEAR ")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "HEAR.")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SOUND")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                Case "INTELLECT", "DYSPHASIA", "UNDERSTANDING"

                    ' UNDERST is a stem that covers UNDERSTAND and UNDERSTANDING. DYSPHASIA must
                    ' appear spelled exactly that way.
                    void1 = InStr(gtexttoscanforreference, "INTELLECT")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "DYSPHASIA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "UNDERST")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "HEART", "CARDIAC"

                    ' This case is reached only when the Analysis 1 block did not already decide
                    ' the term. "CARDIA " matches only when a space follows, so CARDIAC is not
                    ' caught by it, while CARDIO matches CARDIOMYOPATHY.
                    void1 = InStr(gtexttoscanforreference, "HEART")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "CARDIA ")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "CARDIO")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "ANGINA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "KIDNEY", "RENAL"

                    ' Either organ word in the text satisfies either label.
                    void1 = InStr(gtexttoscanforreference, "KIDNEY")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "RENAL")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "LIVER", "HEPATITIS"

                    ' HEPAT covers HEPATITIS and HEPATIC.
                    void1 = InStr(gtexttoscanforreference, "LIVER")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "HEPAT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "MUSCLE", "MUSCULAR"

                    ' MUSCL and MUSCUL are both needed, because MUSCULAR does not contain MUSCL.
                    void1 = InStr(gtexttoscanforreference, "MUSCL")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "MUSCUL")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "PERSONALITY", "BEHAVIOUR"

                    ' "BEHAV " matches only BEHAV followed directly by a space. PERSONA as a stem
                    ' also covers PERSONALITY.
                    void1 = InStr(gtexttoscanforreference, "PERSONA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "BEHAV ")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "PSYCHE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "ATTITUDE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "RELIGION", "RELIGIOUS"

                    ' RELIGION and RELIGIOUS are tested separately, since neither string contains
                    ' the other.
                    void1 = InStr(gtexttoscanforreference, "RELIGION")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "RELIGIOUS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "SEIZURE", "SEIZURE", "CONVULSIONS"

                    ' CONVULS is tried before SEIZURE, so CONVULSION and CONVULSIVE are both found
                    ' first.
                    void1 = InStr(gtexttoscanforreference, "CONVULS")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SEIZURE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "SEX", "SEXUAL"

                    ' These are plain substrings, so SEX also matches SEXUAL and SEXUALITY.
                    ' Anatomical stems such as TESTI and TESTE cover TESTIS and TESTES.
                    void1 = InStr(gtexttoscanforreference, "SEX")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "PENIS")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "PENILE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "VAGINA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "VULVA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "TESTI")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "TESTE")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "INTERCOU")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If


                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "COPULA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "SPEECH", "SPEAK"

                    ' DYSARTHRIA is tried first, then the stems SPEECH, SPEAK and TALK. TALK also
                    ' matches TALKING and TALKATIVE.
                    void1 = InStr(gtexttoscanforreference, "DYSARTHRIA")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SPEECH")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "SPEAK")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "TALK")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "SWALLOWING", "SWALLOW"

                    ' SWALLOW covers SWALLOWING. DYSPHAGIA must be spelled exactly.
                    void1 = InStr(gtexttoscanforreference, "SWALLOW")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "DYSPHAGIA")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "TASTE", "OLFACTORY"

                    ' OLFACT covers OLFACTORY and OLFACTION.
                    void1 = InStr(gtexttoscanforreference, "TASTE")

                    If void1 > 0 Then

                        greferenceexists = True

                        Exit Function

                    End If

                    If void1 = 0 Then

                        void1 = InStr(gtexttoscanforreference, "OLFACT")

                        If void1 > 0 Then

                            greferenceexists = True

                            Exit Function

                        End If

                    End If

                Case "VISION", "EYES", "SIGHT", "VISUAL"

                    ' A hit on VISION sets the flag without exiting and jumps past the Else branch
                    ' to the end. Otherwise the Else cascade tries the other eye and sight words
                    ' one at a time, and the first hit exits.
                    void1 = InStr(gtexttoscanforreference, "VISION")

                    If void1 > 0 Then

                        greferenceexists = True

                    Else

                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "VISUAL")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If


                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "SIGHT")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If

                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "EYE")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If

                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "SEEING")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If
                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "PUPILS")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If
                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "RETINA")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If

                        If void1 = 0 Then

                            void1 = InStr(gtexttoscanforreference, "IRIS")

                            If void1 > 0 Then

                                greferenceexists = True

                                Exit Function

                            End If

                        End If

                        If void1 = 0 Then

                            ' CORNEA, the last keyword, sets the flag without exiting, and control
                            ' falls through End Select to LBExit.
                            void1 = InStr(gtexttoscanforreference, "CORNEA")

                            If void1 > 0 Then

                                greferenceexists = True

                            End If

                        End If

                    End If

            End Select


        End If

' Normal completion and any runtime error both end here, with greferenceexists as the only result.
LBExit:

    End Function

End Module
